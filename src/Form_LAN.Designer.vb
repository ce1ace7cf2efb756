<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_LAN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_LAN))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.G_LAN_para = New System.Windows.Forms.GroupBox()
        Me.Thetextbox = New System.Windows.Forms.Label()
        Me.Directory_b = New System.Windows.Forms.Button()
        Me.LAN_send = New System.Windows.Forms.GroupBox()
        Me.L_maxi = New System.Windows.Forms.Label()
        Me.T_maxi = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LAN_on = New System.Windows.Forms.CheckBox()
        Me.DirectoryEntry1 = New System.DirectoryServices.DirectoryEntry()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.G_LAN_para.SuspendLayout()
        Me.LAN_send.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(441, 174)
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
        'G_LAN_para
        '
        Me.G_LAN_para.Controls.Add(Me.Thetextbox)
        Me.G_LAN_para.Controls.Add(Me.Directory_b)
        Me.G_LAN_para.Location = New System.Drawing.Point(12, 54)
        Me.G_LAN_para.Name = "G_LAN_para"
        Me.G_LAN_para.Size = New System.Drawing.Size(249, 112)
        Me.G_LAN_para.TabIndex = 10
        Me.G_LAN_para.TabStop = False
        Me.G_LAN_para.Text = "LAN parameters"
        '
        'Thetextbox
        '
        Me.Thetextbox.BackColor = System.Drawing.SystemColors.Window
        Me.Thetextbox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Thetextbox.Location = New System.Drawing.Point(6, 16)
        Me.Thetextbox.Name = "Thetextbox"
        Me.Thetextbox.Size = New System.Drawing.Size(237, 43)
        Me.Thetextbox.TabIndex = 1
        Me.Thetextbox.Text = "Label1"
        '
        'Directory_b
        '
        Me.Directory_b.Image = CType(resources.GetObject("Directory_b.Image"), System.Drawing.Image)
        Me.Directory_b.Location = New System.Drawing.Point(209, 67)
        Me.Directory_b.Name = "Directory_b"
        Me.Directory_b.Size = New System.Drawing.Size(34, 29)
        Me.Directory_b.TabIndex = 0
        Me.Directory_b.UseVisualStyleBackColor = True
        '
        'LAN_send
        '
        Me.LAN_send.Controls.Add(Me.L_maxi)
        Me.LAN_send.Controls.Add(Me.T_maxi)
        Me.LAN_send.Controls.Add(Me.CheckBox3)
        Me.LAN_send.Controls.Add(Me.CheckBox2)
        Me.LAN_send.Controls.Add(Me.CheckBox1)
        Me.LAN_send.Location = New System.Drawing.Point(277, 12)
        Me.LAN_send.Name = "LAN_send"
        Me.LAN_send.Size = New System.Drawing.Size(307, 156)
        Me.LAN_send.TabIndex = 11
        Me.LAN_send.TabStop = False
        Me.LAN_send.Text = "LAN_send"
        '
        'L_maxi
        '
        Me.L_maxi.AutoSize = True
        Me.L_maxi.Location = New System.Drawing.Point(212, 67)
        Me.L_maxi.Name = "L_maxi"
        Me.L_maxi.Size = New System.Drawing.Size(40, 13)
        Me.L_maxi.TabIndex = 4
        Me.L_maxi.Text = "L_maxi"
        Me.L_maxi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'T_maxi
        '
        Me.T_maxi.Location = New System.Drawing.Point(220, 83)
        Me.T_maxi.Name = "T_maxi"
        Me.T_maxi.Size = New System.Drawing.Size(56, 20)
        Me.T_maxi.TabIndex = 3
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(26, 118)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(234, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Photo_lan_h00.jpg , .... , Photo_lan_h23.jpg"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(26, 85)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(207, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Photo_lan_1.jpg , Photo_lan_2.jpg , ..."
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(26, 42)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(91, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Photo_lan.jpg"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LAN_on
        '
        Me.LAN_on.AutoSize = True
        Me.LAN_on.Location = New System.Drawing.Point(18, 12)
        Me.LAN_on.Name = "LAN_on"
        Me.LAN_on.Size = New System.Drawing.Size(64, 17)
        Me.LAN_on.TabIndex = 12
        Me.LAN_on.Text = "LAN On"
        Me.LAN_on.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'Form_LAN
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(598, 215)
        Me.Controls.Add(Me.LAN_on)
        Me.Controls.Add(Me.LAN_send)
        Me.Controls.Add(Me.G_LAN_para)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_LAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form_parametre_LAN"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.G_LAN_para.ResumeLayout(False)
        Me.LAN_send.ResumeLayout(False)
        Me.LAN_send.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents G_LAN_para As System.Windows.Forms.GroupBox
    Friend WithEvents LAN_send As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents L_maxi As System.Windows.Forms.Label
    Friend WithEvents T_maxi As System.Windows.Forms.TextBox
    Friend WithEvents LAN_on As System.Windows.Forms.CheckBox
    Friend WithEvents Directory_b As System.Windows.Forms.Button
    Friend WithEvents DirectoryEntry1 As System.DirectoryServices.DirectoryEntry
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents Thetextbox As System.Windows.Forms.Label
End Class
