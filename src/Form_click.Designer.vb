<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_click
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_click))
        Me.Group_move = New System.Windows.Forms.GroupBox
        Me.Mask = New System.Windows.Forms.Label
        Me.Auto_Photo_reduction = New System.Windows.Forms.CheckBox
        Me.PC_inactif = New System.Windows.Forms.CheckBox
        Me.Delay_ = New System.Windows.Forms.Label
        Me.Tempo_inactivite = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.B_clear = New System.Windows.Forms.Button
        Me.Picture_masque = New System.Windows.Forms.PictureBox
        Me.Tempo_demar = New System.Windows.Forms.MaskedTextBox
        Me.Tempo = New System.Windows.Forms.Label
        Me.High = New System.Windows.Forms.Label
        Me.Standard = New System.Windows.Forms.Label
        Me.Low = New System.Windows.Forms.Label
        Me.Sensitivity = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Group_periodique = New System.Windows.Forms.GroupBox
        Me.H_periode = New System.Windows.Forms.MaskedTextBox
        Me.Periodicity = New System.Windows.Forms.Label
        Me.H_fin = New System.Windows.Forms.MaskedTextBox
        Me.Hour_end = New System.Windows.Forms.Label
        Me.H_debut = New System.Windows.Forms.MaskedTextBox
        Me.Hour_start = New System.Windows.Forms.Label
        Me.Check_periodique = New System.Windows.Forms.CheckBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.Check_move = New System.Windows.Forms.CheckBox
        Me.Output = New System.Windows.Forms.GroupBox
        Me.Test_audio = New System.Windows.Forms.Button
        Me.Box_audio = New System.Windows.Forms.ComboBox
        Me.Out_Audio = New System.Windows.Forms.CheckBox
        Me.Out_Mail = New System.Windows.Forms.CheckBox
        Me.Out_FTP = New System.Windows.Forms.CheckBox
        Me.Out_LAN = New System.Windows.Forms.CheckBox
        Me.Group_move.SuspendLayout()
        CType(Me.Picture_masque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Group_periodique.SuspendLayout()
        Me.Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_move
        '
        Me.Group_move.Controls.Add(Me.Mask)
        Me.Group_move.Controls.Add(Me.Auto_Photo_reduction)
        Me.Group_move.Controls.Add(Me.PC_inactif)
        Me.Group_move.Controls.Add(Me.Delay_)
        Me.Group_move.Controls.Add(Me.Tempo_inactivite)
        Me.Group_move.Controls.Add(Me.Label1)
        Me.Group_move.Controls.Add(Me.B_clear)
        Me.Group_move.Controls.Add(Me.Picture_masque)
        Me.Group_move.Controls.Add(Me.Tempo_demar)
        Me.Group_move.Controls.Add(Me.Tempo)
        Me.Group_move.Controls.Add(Me.High)
        Me.Group_move.Controls.Add(Me.Standard)
        Me.Group_move.Controls.Add(Me.Low)
        Me.Group_move.Controls.Add(Me.Sensitivity)
        Me.Group_move.Controls.Add(Me.TrackBar1)
        Me.Group_move.Location = New System.Drawing.Point(3, 12)
        Me.Group_move.Name = "Group_move"
        Me.Group_move.Size = New System.Drawing.Size(339, 340)
        Me.Group_move.TabIndex = 0
        Me.Group_move.TabStop = False
        Me.Group_move.Text = "                              "
        '
        'Mask
        '
        Me.Mask.Location = New System.Drawing.Point(211, 206)
        Me.Mask.Name = "Mask"
        Me.Mask.Size = New System.Drawing.Size(106, 29)
        Me.Mask.TabIndex = 15
        Me.Mask.Text = "Masque"
        Me.Mask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Auto_Photo_reduction
        '
        Me.Auto_Photo_reduction.AutoSize = True
        Me.Auto_Photo_reduction.Location = New System.Drawing.Point(31, 174)
        Me.Auto_Photo_reduction.Name = "Auto_Photo_reduction"
        Me.Auto_Photo_reduction.Size = New System.Drawing.Size(75, 17)
        Me.Auto_Photo_reduction.TabIndex = 14
        Me.Auto_Photo_reduction.Text = "Reduction"
        Me.Auto_Photo_reduction.UseVisualStyleBackColor = True
        '
        'PC_inactif
        '
        Me.PC_inactif.AutoSize = True
        Me.PC_inactif.Location = New System.Drawing.Point(31, 140)
        Me.PC_inactif.Name = "PC_inactif"
        Me.PC_inactif.Size = New System.Drawing.Size(83, 17)
        Me.PC_inactif.TabIndex = 13
        Me.PC_inactif.Text = "Si PC inactif"
        Me.PC_inactif.UseVisualStyleBackColor = True
        '
        'Delay_
        '
        Me.Delay_.AutoSize = True
        Me.Delay_.Location = New System.Drawing.Point(157, 141)
        Me.Delay_.Name = "Delay_"
        Me.Delay_.Size = New System.Drawing.Size(118, 13)
        Me.Delay_.TabIndex = 12
        Me.Delay_.Text = "Delai (minutes) . . . . . . ."
        '
        'Tempo_inactivite
        '
        Me.Tempo_inactivite.Location = New System.Drawing.Point(281, 138)
        Me.Tempo_inactivite.Name = "Tempo_inactivite"
        Me.Tempo_inactivite.Size = New System.Drawing.Size(27, 20)
        Me.Tempo_inactivite.TabIndex = 11
        Me.Tempo_inactivite.Text = "10"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(225, 282)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "---"
        '
        'B_clear
        '
        Me.B_clear.Location = New System.Drawing.Point(209, 243)
        Me.B_clear.Name = "B_clear"
        Me.B_clear.Size = New System.Drawing.Size(108, 24)
        Me.B_clear.TabIndex = 9
        Me.B_clear.Text = "All"
        Me.B_clear.UseVisualStyleBackColor = True
        '
        'Picture_masque
        '
        Me.Picture_masque.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture_masque.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Picture_masque.Location = New System.Drawing.Point(31, 206)
        Me.Picture_masque.Name = "Picture_masque"
        Me.Picture_masque.Size = New System.Drawing.Size(164, 124)
        Me.Picture_masque.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture_masque.TabIndex = 8
        Me.Picture_masque.TabStop = False
        '
        'Tempo_demar
        '
        Me.Tempo_demar.Location = New System.Drawing.Point(279, 106)
        Me.Tempo_demar.Mask = "999"
        Me.Tempo_demar.Name = "Tempo_demar"
        Me.Tempo_demar.Size = New System.Drawing.Size(29, 20)
        Me.Tempo_demar.TabIndex = 7
        Me.Tempo_demar.Text = "000"
        '
        'Tempo
        '
        Me.Tempo.AutoSize = True
        Me.Tempo.Location = New System.Drawing.Point(50, 113)
        Me.Tempo.Name = "Tempo"
        Me.Tempo.Size = New System.Drawing.Size(223, 13)
        Me.Tempo.TabIndex = 6
        Me.Tempo.Text = "Temporisation démarrage (secondes) . . . . . . ."
        '
        'High
        '
        Me.High.AutoSize = True
        Me.High.Location = New System.Drawing.Point(299, 80)
        Me.High.Name = "High"
        Me.High.Size = New System.Drawing.Size(34, 13)
        Me.High.TabIndex = 5
        Me.High.Text = "Elevé"
        '
        'Standard
        '
        Me.Standard.AutoSize = True
        Me.Standard.Location = New System.Drawing.Point(139, 80)
        Me.Standard.Name = "Standard"
        Me.Standard.Size = New System.Drawing.Size(50, 13)
        Me.Standard.TabIndex = 4
        Me.Standard.Text = "Standard"
        '
        'Low
        '
        Me.Low.AutoSize = True
        Me.Low.Location = New System.Drawing.Point(15, 80)
        Me.Low.Name = "Low"
        Me.Low.Size = New System.Drawing.Size(35, 13)
        Me.Low.TabIndex = 3
        Me.Low.Text = "Faible"
        '
        'Sensitivity
        '
        Me.Sensitivity.AutoSize = True
        Me.Sensitivity.Location = New System.Drawing.Point(135, 32)
        Me.Sensitivity.Name = "Sensitivity"
        Me.Sensitivity.Size = New System.Drawing.Size(54, 13)
        Me.Sensitivity.TabIndex = 2
        Me.Sensitivity.Text = "Sensibilité"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(6, 48)
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(327, 45)
        Me.TrackBar1.TabIndex = 1
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.Value = 50
        '
        'Group_periodique
        '
        Me.Group_periodique.Controls.Add(Me.H_periode)
        Me.Group_periodique.Controls.Add(Me.Periodicity)
        Me.Group_periodique.Controls.Add(Me.H_fin)
        Me.Group_periodique.Controls.Add(Me.Hour_end)
        Me.Group_periodique.Controls.Add(Me.H_debut)
        Me.Group_periodique.Controls.Add(Me.Hour_start)
        Me.Group_periodique.Location = New System.Drawing.Point(348, 10)
        Me.Group_periodique.Name = "Group_periodique"
        Me.Group_periodique.Size = New System.Drawing.Size(234, 116)
        Me.Group_periodique.TabIndex = 1
        Me.Group_periodique.TabStop = False
        Me.Group_periodique.Text = "                            "
        '
        'H_periode
        '
        Me.H_periode.AllowPromptAsInput = False
        Me.H_periode.AsciiOnly = True
        Me.H_periode.Location = New System.Drawing.Point(157, 81)
        Me.H_periode.Mask = "99999"
        Me.H_periode.Name = "H_periode"
        Me.H_periode.Size = New System.Drawing.Size(39, 20)
        Me.H_periode.TabIndex = 7
        Me.H_periode.ValidatingType = GetType(Integer)
        '
        'Periodicity
        '
        Me.Periodicity.AutoSize = True
        Me.Periodicity.Location = New System.Drawing.Point(28, 87)
        Me.Periodicity.Name = "Periodicity"
        Me.Periodicity.Size = New System.Drawing.Size(129, 13)
        Me.Periodicity.TabIndex = 6
        Me.Periodicity.Text = "Périodicite (secondes) . . ."
        '
        'H_fin
        '
        Me.H_fin.AllowPromptAsInput = False
        Me.H_fin.AsciiOnly = True
        Me.H_fin.Location = New System.Drawing.Point(157, 55)
        Me.H_fin.Mask = "00:00"
        Me.H_fin.Name = "H_fin"
        Me.H_fin.Size = New System.Drawing.Size(39, 20)
        Me.H_fin.TabIndex = 5
        Me.H_fin.ValidatingType = GetType(Date)
        '
        'Hour_end
        '
        Me.Hour_end.AutoSize = True
        Me.Hour_end.Location = New System.Drawing.Point(28, 58)
        Me.Hour_end.Name = "Hour_end"
        Me.Hour_end.Size = New System.Drawing.Size(128, 13)
        Me.Hour_end.TabIndex = 4
        Me.Hour_end.Text = "Heure fin   . . . . . . . . . . . ."
        '
        'H_debut
        '
        Me.H_debut.AllowPromptAsInput = False
        Me.H_debut.AsciiOnly = True
        Me.H_debut.Location = New System.Drawing.Point(157, 26)
        Me.H_debut.Mask = "00:00"
        Me.H_debut.Name = "H_debut"
        Me.H_debut.Size = New System.Drawing.Size(39, 20)
        Me.H_debut.TabIndex = 3
        Me.H_debut.ValidatingType = GetType(Date)
        '
        'Hour_start
        '
        Me.Hour_start.AutoSize = True
        Me.Hour_start.Location = New System.Drawing.Point(28, 26)
        Me.Hour_start.Name = "Hour_start"
        Me.Hour_start.Size = New System.Drawing.Size(129, 13)
        Me.Hour_start.TabIndex = 1
        Me.Hour_start.Text = "Heure début . . . . . . . . . . "
        '
        'Check_periodique
        '
        Me.Check_periodique.AutoSize = True
        Me.Check_periodique.Location = New System.Drawing.Point(358, 6)
        Me.Check_periodique.Name = "Check_periodique"
        Me.Check_periodique.Size = New System.Drawing.Size(76, 17)
        Me.Check_periodique.TabIndex = 4
        Me.Check_periodique.Text = "Périodique"
        Me.Check_periodique.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(524, 274)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(58, 22)
        Me.OK.TabIndex = 0
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Location = New System.Drawing.Point(524, 308)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(58, 22)
        Me.Cancel.TabIndex = 1
        Me.Cancel.Text = "Annuler"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Check_move
        '
        Me.Check_move.AutoSize = True
        Me.Check_move.Location = New System.Drawing.Point(15, 7)
        Me.Check_move.Name = "Check_move"
        Me.Check_move.Size = New System.Drawing.Size(131, 17)
        Me.Check_move.TabIndex = 3
        Me.Check_move.Text = "Détection Mouvement"
        Me.Check_move.UseVisualStyleBackColor = True
        '
        'Output
        '
        Me.Output.Controls.Add(Me.Test_audio)
        Me.Output.Controls.Add(Me.Box_audio)
        Me.Output.Controls.Add(Me.Out_Audio)
        Me.Output.Controls.Add(Me.Out_Mail)
        Me.Output.Controls.Add(Me.Out_FTP)
        Me.Output.Controls.Add(Me.Out_LAN)
        Me.Output.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Output.Location = New System.Drawing.Point(348, 151)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(170, 201)
        Me.Output.TabIndex = 5
        Me.Output.TabStop = False
        Me.Output.Text = "Output"
        '
        'Test_audio
        '
        Me.Test_audio.Location = New System.Drawing.Point(41, 157)
        Me.Test_audio.Name = "Test_audio"
        Me.Test_audio.Size = New System.Drawing.Size(90, 25)
        Me.Test_audio.TabIndex = 5
        Me.Test_audio.Text = "Test"
        Me.Test_audio.UseVisualStyleBackColor = True
        '
        'Box_audio
        '
        Me.Box_audio.FormattingEnabled = True
        Me.Box_audio.Location = New System.Drawing.Point(18, 123)
        Me.Box_audio.Name = "Box_audio"
        Me.Box_audio.Size = New System.Drawing.Size(140, 21)
        Me.Box_audio.TabIndex = 4
        '
        'Out_Audio
        '
        Me.Out_Audio.AutoSize = True
        Me.Out_Audio.Location = New System.Drawing.Point(18, 106)
        Me.Out_Audio.Name = "Out_Audio"
        Me.Out_Audio.Size = New System.Drawing.Size(76, 17)
        Me.Out_Audio.TabIndex = 3
        Me.Out_Audio.Text = "Audio alert"
        Me.Out_Audio.UseVisualStyleBackColor = True
        '
        'Out_Mail
        '
        Me.Out_Mail.AutoSize = True
        Me.Out_Mail.Location = New System.Drawing.Point(18, 65)
        Me.Out_Mail.Name = "Out_Mail"
        Me.Out_Mail.Size = New System.Drawing.Size(65, 17)
        Me.Out_Mail.TabIndex = 2
        Me.Out_Mail.Text = "Out Mail"
        Me.Out_Mail.UseVisualStyleBackColor = True
        '
        'Out_FTP
        '
        Me.Out_FTP.AutoSize = True
        Me.Out_FTP.Location = New System.Drawing.Point(18, 42)
        Me.Out_FTP.Name = "Out_FTP"
        Me.Out_FTP.Size = New System.Drawing.Size(66, 17)
        Me.Out_FTP.TabIndex = 1
        Me.Out_FTP.Text = "Out FTP"
        Me.Out_FTP.UseVisualStyleBackColor = True
        '
        'Out_LAN
        '
        Me.Out_LAN.AutoSize = True
        Me.Out_LAN.Location = New System.Drawing.Point(18, 19)
        Me.Out_LAN.Name = "Out_LAN"
        Me.Out_LAN.Size = New System.Drawing.Size(67, 17)
        Me.Out_LAN.TabIndex = 0
        Me.Out_LAN.Text = "Out LAN"
        Me.Out_LAN.UseVisualStyleBackColor = True
        '
        'Form_click
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 364)
        Me.ControlBox = False
        Me.Controls.Add(Me.Output)
        Me.Controls.Add(Me.Check_periodique)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Check_move)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Group_periodique)
        Me.Controls.Add(Me.Group_move)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_click"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Declencheur"
        Me.TopMost = True
        Me.Group_move.ResumeLayout(False)
        Me.Group_move.PerformLayout()
        CType(Me.Picture_masque, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Group_periodique.ResumeLayout(False)
        Me.Group_periodique.PerformLayout()
        Me.Output.ResumeLayout(False)
        Me.Output.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Group_move As System.Windows.Forms.GroupBox
    Friend WithEvents Group_periodique As System.Windows.Forms.GroupBox
    Friend WithEvents Standard As System.Windows.Forms.Label
    Friend WithEvents Low As System.Windows.Forms.Label
    Friend WithEvents Sensitivity As System.Windows.Forms.Label
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents High As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Hour_start As System.Windows.Forms.Label
    Friend WithEvents H_debut As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Hour_end As System.Windows.Forms.Label
    Friend WithEvents H_fin As System.Windows.Forms.MaskedTextBox
    Friend WithEvents H_periode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Periodicity As System.Windows.Forms.Label
    Friend WithEvents Tempo_demar As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Tempo As System.Windows.Forms.Label
    Friend WithEvents Check_move As System.Windows.Forms.CheckBox
    Friend WithEvents Check_periodique As System.Windows.Forms.CheckBox
    Friend WithEvents B_clear As System.Windows.Forms.Button
    Friend WithEvents Picture_masque As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PC_inactif As System.Windows.Forms.CheckBox
    Friend WithEvents Delay_ As System.Windows.Forms.Label
    Friend WithEvents Tempo_inactivite As System.Windows.Forms.TextBox
    Friend WithEvents Output As System.Windows.Forms.GroupBox
    Friend WithEvents Out_LAN As System.Windows.Forms.CheckBox
    Friend WithEvents Test_audio As System.Windows.Forms.Button
    Friend WithEvents Box_audio As System.Windows.Forms.ComboBox
    Friend WithEvents Out_Audio As System.Windows.Forms.CheckBox
    Friend WithEvents Out_Mail As System.Windows.Forms.CheckBox
    Friend WithEvents Out_FTP As System.Windows.Forms.CheckBox
    Friend WithEvents Mask As System.Windows.Forms.Label
    Friend WithEvents Auto_Photo_reduction As System.Windows.Forms.CheckBox

End Class
