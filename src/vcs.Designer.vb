<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class vcs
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
    'Elle peut être modifiée en utilisant le Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(vcs))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Program = New System.Windows.Forms.ToolStripMenuItem
        Me.Param_prog = New System.Windows.Forms.ToolStripMenuItem
        Me.Log = New System.Windows.Forms.ToolStripMenuItem
        Me.LANSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.Para_FTP = New System.Windows.Forms.ToolStripMenuItem
        Me.Mail_settings = New System.Windows.Forms.ToolStripMenuItem
        Me.Language_list = New System.Windows.Forms.ToolStripComboBox
        Me.Exit_ = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Program})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(349, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Program
        '
        Me.Program.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Param_prog, Me.Log, Me.LANSettings, Me.Para_FTP, Me.Mail_settings, Me.Language_list, Me.Exit_})
        Me.Program.Name = "Program"
        Me.Program.Size = New System.Drawing.Size(73, 20)
        Me.Program.Text = "Programme"
        '
        'Param_prog
        '
        Me.Param_prog.Name = "Param_prog"
        Me.Param_prog.Size = New System.Drawing.Size(197, 22)
        Me.Param_prog.Text = "Paramètres Programme"
        '
        'Log
        '
        Me.Log.Name = "Log"
        Me.Log.Size = New System.Drawing.Size(197, 22)
        Me.Log.Text = "Journal"
        '
        'LANSettings
        '
        Me.LANSettings.Name = "LANSettings"
        Me.LANSettings.Size = New System.Drawing.Size(197, 22)
        Me.LANSettings.Text = "LAN settings"
        '
        'Para_FTP
        '
        Me.Para_FTP.Name = "Para_FTP"
        Me.Para_FTP.Size = New System.Drawing.Size(197, 22)
        Me.Para_FTP.Text = "Parametres FTP"
        '
        'Mail_settings
        '
        Me.Mail_settings.Name = "Mail_settings"
        Me.Mail_settings.Size = New System.Drawing.Size(197, 22)
        Me.Mail_settings.Text = "Mail_settings"
        '
        'Language_list
        '
        Me.Language_list.Name = "Language_list"
        Me.Language_list.Size = New System.Drawing.Size(121, 21)
        Me.Language_list.Text = "Language"
        '
        'Exit_
        '
        Me.Exit_.Name = "Exit_"
        Me.Exit_.Size = New System.Drawing.Size(197, 22)
        Me.Exit_.Text = "Quitter"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Visible = True
        '
        'vcs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(349, 202)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "vcs"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Program As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Param_prog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Exit_ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Log As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Para_FTP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Language_list As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Mail_settings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LANSettings As System.Windows.Forms.ToolStripMenuItem

End Class
