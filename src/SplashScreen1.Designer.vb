<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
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
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OK = New System.Windows.Forms.Button
        Me.ApplicationTitle2 = New System.Windows.Forms.Label
        Me.ApplicationTitle = New System.Windows.Forms.Label
        Me.Copyright = New System.Windows.Forms.Label
        Me.Version = New System.Windows.Forms.Label
        Me.Adresse = New System.Windows.Forms.Label
        Me.Limite = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(234, 288)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(51, 22)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'ApplicationTitle2
        '
        Me.ApplicationTitle2.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle2.Location = New System.Drawing.Point(4, 132)
        Me.ApplicationTitle2.Name = "ApplicationTitle2"
        Me.ApplicationTitle2.Size = New System.Drawing.Size(313, 25)
        Me.ApplicationTitle2.TabIndex = 2
        Me.ApplicationTitle2.Text = "Label1"
        Me.ApplicationTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.Location = New System.Drawing.Point(8, 64)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(309, 46)
        Me.ApplicationTitle.TabIndex = 0
        Me.ApplicationTitle.Text = "Titre"
        Me.ApplicationTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Copyright
        '
        Me.Copyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.Location = New System.Drawing.Point(12, 283)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(205, 33)
        Me.Copyright.TabIndex = 2
        Me.Copyright.Text = "Copyright"
        Me.Copyright.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(8, 214)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(309, 20)
        Me.Version.TabIndex = 1
        Me.Version.Text = "Version {0}.{1:00:00} - {000}"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Adresse
        '
        Me.Adresse.Location = New System.Drawing.Point(8, 234)
        Me.Adresse.Name = "Adresse"
        Me.Adresse.Size = New System.Drawing.Size(309, 25)
        Me.Adresse.TabIndex = 4
        Me.Adresse.Text = "Label1"
        Me.Adresse.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Limite
        '
        Me.Limite.Location = New System.Drawing.Point(8, 167)
        Me.Limite.Name = "Limite"
        Me.Limite.Size = New System.Drawing.Size(302, 14)
        Me.Limite.TabIndex = 5
        Me.Limite.Text = " Limit"
        Me.Limite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 322)
        Me.ControlBox = False
        Me.Controls.Add(Me.Limite)
        Me.Controls.Add(Me.Adresse)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.ApplicationTitle2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SplashScreen1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents ApplicationTitle2 As System.Windows.Forms.Label
    Friend WithEvents ApplicationTitle As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Adresse As System.Windows.Forms.Label
    Friend WithEvents Limite As System.Windows.Forms.Label
End Class
