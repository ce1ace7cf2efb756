<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_send_photo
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_send_photo))
        Me.Close_ = New System.Windows.Forms.Button
        Me.BackgroundWorker_FTP = New System.ComponentModel.BackgroundWorker
        Me.Timer_FTP = New System.Windows.Forms.Timer(Me.components)
        Me.Journal_ = New System.Windows.Forms.TextBox
        Me.B_activation = New System.Windows.Forms.Button
        Me.G_FTP = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Timer_inactivite = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker_MAIL = New System.ComponentModel.BackgroundWorker
        Me.Timer_MAIL = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BackgroundWorker_LAN = New System.ComponentModel.BackgroundWorker
        Me.Timer_LAN = New System.Windows.Forms.Timer(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.G_LAN = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.G_FTP.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.G_LAN.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Close_
        '
        Me.Close_.Location = New System.Drawing.Point(415, 489)
        Me.Close_.Name = "Close_"
        Me.Close_.Size = New System.Drawing.Size(67, 27)
        Me.Close_.TabIndex = 4
        Me.Close_.Text = "Fermer"
        Me.Close_.UseVisualStyleBackColor = True
        '
        'BackgroundWorker_FTP
        '
        '
        'Timer_FTP
        '
        Me.Timer_FTP.Enabled = True
        Me.Timer_FTP.Interval = 200
        '
        'Journal_
        '
        Me.Journal_.Location = New System.Drawing.Point(12, 12)
        Me.Journal_.Multiline = True
        Me.Journal_.Name = "Journal_"
        Me.Journal_.Size = New System.Drawing.Size(268, 461)
        Me.Journal_.TabIndex = 5
        '
        'B_activation
        '
        Me.B_activation.Location = New System.Drawing.Point(12, 491)
        Me.B_activation.Name = "B_activation"
        Me.B_activation.Size = New System.Drawing.Size(268, 25)
        Me.B_activation.TabIndex = 6
        Me.B_activation.Text = "Button2"
        Me.B_activation.UseVisualStyleBackColor = True
        '
        'G_FTP
        '
        Me.G_FTP.Controls.Add(Me.PictureBox1)
        Me.G_FTP.Location = New System.Drawing.Point(362, 12)
        Me.G_FTP.Name = "G_FTP"
        Me.G_FTP.Size = New System.Drawing.Size(44, 461)
        Me.G_FTP.TabIndex = 8
        Me.G_FTP.TabStop = False
        Me.G_FTP.Text = "FTP "
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.SandyBrown
        Me.PictureBox1.Location = New System.Drawing.Point(6, 442)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 13)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'Timer_inactivite
        '
        Me.Timer_inactivite.Enabled = True
        Me.Timer_inactivite.Interval = 3000
        '
        'BackgroundWorker_MAIL
        '
        '
        'Timer_MAIL
        '
        Me.Timer_MAIL.Enabled = True
        Me.Timer_MAIL.Interval = 10000
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(438, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(44, 461)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mail"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackColor = System.Drawing.Color.SandyBrown
        Me.PictureBox2.Location = New System.Drawing.Point(6, 442)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 13)
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(410, 460)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "- 0 -"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(407, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "-100-"
        '
        'BackgroundWorker_LAN
        '
        '
        'Timer_LAN
        '
        Me.Timer_LAN.Enabled = True
        Me.Timer_LAN.Interval = 1530
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(335, 460)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "- 0 -"
        '
        'G_LAN
        '
        Me.G_LAN.Controls.Add(Me.PictureBox3)
        Me.G_LAN.Location = New System.Drawing.Point(286, 12)
        Me.G_LAN.Name = "G_LAN"
        Me.G_LAN.Size = New System.Drawing.Size(44, 461)
        Me.G_LAN.TabIndex = 12
        Me.G_LAN.TabStop = False
        Me.G_LAN.Text = "LAN"
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.SandyBrown
        Me.PictureBox3.Location = New System.Drawing.Point(6, 442)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 13)
        Me.PictureBox3.TabIndex = 8
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(330, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "-100-"
        '
        'Form_send_photo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 530)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.G_LAN)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.G_FTP)
        Me.Controls.Add(Me.B_activation)
        Me.Controls.Add(Me.Journal_)
        Me.Controls.Add(Me.Close_)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_send_photo"
        Me.Text = "Informations - photo"
        Me.G_FTP.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.G_LAN.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Close_ As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker_FTP As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer_FTP As System.Windows.Forms.Timer
    Friend WithEvents Journal_ As System.Windows.Forms.TextBox
    Friend WithEvents B_activation As System.Windows.Forms.Button
    Friend WithEvents G_FTP As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_inactivite As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker_MAIL As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer_MAIL As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker_LAN As System.ComponentModel.BackgroundWorker
    Friend WithEvents Timer_LAN As System.Windows.Forms.Timer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents G_LAN As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
