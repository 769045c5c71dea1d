Partial Class frmSqlLoginSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtWachtwoord As System.Windows.Forms.TextBox
    Friend WithEvents txtGebruikersnaam As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents optSqlCreateAccount As System.Windows.Forms.RadioButton
    Friend WithEvents optSqlDefineAccount As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSqlLoginSettings))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtWachtwoord = New System.Windows.Forms.TextBox
        Me.txtGebruikersnaam = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.optSqlDefineAccount = New System.Windows.Forms.RadioButton
        Me.optSqlCreateAccount = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 192)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SQL Account gegevens"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtWachtwoord)
        Me.GroupBox2.Controls.Add(Me.txtGebruikersnaam)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.optSqlDefineAccount)
        Me.GroupBox2.Controls.Add(Me.optSqlCreateAccount)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 120)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtWachtwoord
        '
        Me.txtWachtwoord.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWachtwoord.Location = New System.Drawing.Point(136, 96)
        Me.txtWachtwoord.Name = "txtWachtwoord"
        Me.txtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtWachtwoord.Size = New System.Drawing.Size(120, 13)
        Me.txtWachtwoord.TabIndex = 7
        '
        'txtGebruikersnaam
        '
        Me.txtGebruikersnaam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGebruikersnaam.HideSelection = False
        Me.txtGebruikersnaam.Location = New System.Drawing.Point(136, 72)
        Me.txtGebruikersnaam.Name = "txtGebruikersnaam"
        Me.txtGebruikersnaam.Size = New System.Drawing.Size(120, 13)
        Me.txtGebruikersnaam.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Wachtwoord:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Gebruikersnaam:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'optSqlDefineAccount
        '
        Me.optSqlDefineAccount.Location = New System.Drawing.Point(16, 48)
        Me.optSqlDefineAccount.Name = "optSqlDefineAccount"
        Me.optSqlDefineAccount.Size = New System.Drawing.Size(280, 16)
        Me.optSqlDefineAccount.TabIndex = 1
        Me.optSqlDefineAccount.TabStop = True
        Me.optSqlDefineAccount.Text = "Ik wil mijn bestaande account gebruiken, namelijk:"
        Me.optSqlDefineAccount.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'optSqlCreateAccount
        '
        Me.optSqlCreateAccount.Checked = True
        Me.optSqlCreateAccount.Location = New System.Drawing.Point(16, 24)
        Me.optSqlCreateAccount.Name = "optSqlCreateAccount"
        Me.optSqlCreateAccount.Size = New System.Drawing.Size(288, 16)
        Me.optSqlCreateAccount.TabIndex = 0
        Me.optSqlCreateAccount.TabStop = True
        Me.optSqlCreateAccount.Tag = ""
        Me.optSqlCreateAccount.Text = "Maak een nieuw account voor mij aan. (aanbevolen)"
        Me.optSqlCreateAccount.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 64)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "FendaVel heeft een account nodig op de SQL server om administraties te kunnen aa" & _
            "nmaken en beheren, welk account wilt u daarvoor gebruiken?"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(312, 208)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 32)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "A&nnuleren"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(216, 208)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 32)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "&Ok"
        '
        'frmSqlLoginSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(418, 247)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSqlLoginSettings"
        Me.Text = "frmSqlLoginSettings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
