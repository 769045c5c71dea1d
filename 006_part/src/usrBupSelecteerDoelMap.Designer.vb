Partial Class usrBupSelecteerDoelMap
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.btnExtraOpties = New Infragistics.Win.Misc.UltraButton
        Me.edtNaam = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblBackupNaam = New Infragistics.Win.Misc.UltraLabel
        Me.lblLocatieSelectieDoelFile = New Infragistics.Win.Misc.UltraLabel
        Me.usrDlgFolder = New usrDlgFolder
        Me.fmeExtraOpties = New Infragistics.Win.Misc.UltraGroupBox
        Me.edtWachtwoordBevestig = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.edtWachtwoord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblBevestigWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.lblWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.UsrLocalServerList = New usrCmb
        CType(Me.edtNaam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmeExtraOpties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeExtraOpties.SuspendLayout()
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExtraOpties
        '
        Me.btnExtraOpties.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtraOpties.Location = New System.Drawing.Point(404, 236)
        Me.btnExtraOpties.Name = "btnExtraOpties"
        Me.btnExtraOpties.Size = New System.Drawing.Size(124, 23)
        Me.btnExtraOpties.TabIndex = 4
        Me.btnExtraOpties.Text = "&Wachtwoord instellen"
        '
        'edtNaam
        '
        Me.edtNaam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtNaam.Enabled = False
        Me.edtNaam.Location = New System.Drawing.Point(80, 112)
        Me.edtNaam.Name = "edtNaam"
        Me.edtNaam.Size = New System.Drawing.Size(284, 21)
        Me.edtNaam.TabIndex = 3
        Me.edtNaam.Text = "In de code ingevuld"
        '
        'lblBackupNaam
        '
        Me.lblBackupNaam.Location = New System.Drawing.Point(80, 96)
        Me.lblBackupNaam.Name = "lblBackupNaam"
        Me.lblBackupNaam.Size = New System.Drawing.Size(132, 18)
        Me.lblBackupNaam.TabIndex = 2
        Me.lblBackupNaam.Text = "Naam van de back-up"
        '
        'lblLocatieSelectieDoelFile
        '
        Me.lblLocatieSelectieDoelFile.Location = New System.Drawing.Point(80, 32)
        Me.lblLocatieSelectieDoelFile.Name = "lblLocatieSelectieDoelFile"
        Me.lblLocatieSelectieDoelFile.Size = New System.Drawing.Size(440, 23)
        Me.lblLocatieSelectieDoelFile.TabIndex = 0
        Me.lblLocatieSelectieDoelFile.Text = "In de code gevuld"
        '
        'usrDlgFolder
        '
        Me.usrDlgFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrDlgFolder.Location = New System.Drawing.Point(20, 56)
        Me.usrDlgFolder.Name = "usrDlgFolder"
        Me.usrDlgFolder.Size = New System.Drawing.Size(440, 30)
        Me.usrDlgFolder.TabIndex = 1
        '
        'fmeExtraOpties
        '
        Me.fmeExtraOpties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmeExtraOpties.Controls.Add(Me.edtWachtwoordBevestig)
        Me.fmeExtraOpties.Controls.Add(Me.edtWachtwoord)
        Me.fmeExtraOpties.Controls.Add(Me.lblBevestigWachtwoord)
        Me.fmeExtraOpties.Controls.Add(Me.lblWachtwoord)
        Me.fmeExtraOpties.Location = New System.Drawing.Point(84, 144)
        Me.fmeExtraOpties.Name = "fmeExtraOpties"
        Me.fmeExtraOpties.Size = New System.Drawing.Size(232, 80)
        Me.fmeExtraOpties.TabIndex = 5
        Me.fmeExtraOpties.Text = "Wachtwoord instellen"
        '
        'edtWachtwoordBevestig
        '
        Me.edtWachtwoordBevestig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoordBevestig.Location = New System.Drawing.Point(96, 48)
        Me.edtWachtwoordBevestig.Name = "edtWachtwoordBevestig"
        Me.edtWachtwoordBevestig.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoordBevestig.Size = New System.Drawing.Size(119, 21)
        Me.edtWachtwoordBevestig.TabIndex = 3
        '
        'edtWachtwoord
        '
        Me.edtWachtwoord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoord.Location = New System.Drawing.Point(96, 20)
        Me.edtWachtwoord.Name = "edtWachtwoord"
        Me.edtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoord.Size = New System.Drawing.Size(119, 21)
        Me.edtWachtwoord.TabIndex = 1
        '
        'lblBevestigWachtwoord
        '
        Me.lblBevestigWachtwoord.Location = New System.Drawing.Point(32, 52)
        Me.lblBevestigWachtwoord.Name = "lblBevestigWachtwoord"
        Me.lblBevestigWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblBevestigWachtwoord.Size = New System.Drawing.Size(50, 23)
        Me.lblBevestigWachtwoord.TabIndex = 2
        Me.lblBevestigWachtwoord.Text = "Bevestig"
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Location = New System.Drawing.Point(16, 24)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.lblWachtwoord.Size = New System.Drawing.Size(67, 23)
        Me.lblWachtwoord.TabIndex = 0
        Me.lblWachtwoord.Text = "Wachtwoord"
        '
        'UsrLocalServerList
        '
        Me.UsrLocalServerList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UsrLocalServerList.FormattingEnabled = True
        Me.UsrLocalServerList.Location = New System.Drawing.Point(80, 56)
        Me.UsrLocalServerList.Name = "UsrLocalServerList"
        Me.UsrLocalServerList.prpHelpContextID = 0
        Me.UsrLocalServerList.Size = New System.Drawing.Size(284, 21)
        Me.UsrLocalServerList.TabIndex = 6
        Me.UsrLocalServerList.Visible = False
        '
        'usrBupSelecteerDoelMap
        '
        Me.Controls.Add(Me.UsrLocalServerList)
        Me.Controls.Add(Me.fmeExtraOpties)
        Me.Controls.Add(Me.btnExtraOpties)
        Me.Controls.Add(Me.edtNaam)
        Me.Controls.Add(Me.lblBackupNaam)
        Me.Controls.Add(Me.lblLocatieSelectieDoelFile)
        Me.Controls.Add(Me.usrDlgFolder)
        Me.Name = "usrBupSelecteerDoelMap"
        Me.Size = New System.Drawing.Size(544, 272)
        CType(Me.edtNaam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmeExtraOpties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeExtraOpties.ResumeLayout(False)
        Me.fmeExtraOpties.PerformLayout()
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExtraOpties As Infragistics.Win.Misc.UltraButton
    Friend WithEvents edtNaam As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBackupNaam As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLocatieSelectieDoelFile As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents usrDlgFolder As usrDlgFolder
    Friend WithEvents fmeExtraOpties As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents edtWachtwoordBevestig As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents edtWachtwoord As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBevestigWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UsrLocalServerList As usrCmb
    Friend WithEvents lblWachtwoord As Infragistics.Win.Misc.UltraLabel

End Class
