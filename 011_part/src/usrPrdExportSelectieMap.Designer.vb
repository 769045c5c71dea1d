Partial Class usrPrdExportSelectieMap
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

    Friend WithEvents lblSelecteerMap As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents usrDlgExportSelectieMap As usrDlgFolder
    Friend WithEvents fmeExtraOpties As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents edtWachtwoordBevestig As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents edtWachtwoord As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblBevestigWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnExtraOpties As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.usrDlgExportSelectieMap = New usrDlgFolder
        Me.lblSelecteerMap = New Infragistics.Win.Misc.UltraLabel
        Me.fmeExtraOpties = New Infragistics.Win.Misc.UltraGroupBox
        Me.edtWachtwoordBevestig = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.edtWachtwoord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblBevestigWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.lblWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.btnExtraOpties = New Infragistics.Win.Misc.UltraButton
        CType(Me.fmeExtraOpties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeExtraOpties.SuspendLayout()
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'usrDlgExportSelectieMap
        '
        Me.usrDlgExportSelectieMap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrDlgExportSelectieMap.Location = New System.Drawing.Point(24, 56)
        Me.usrDlgExportSelectieMap.Name = "usrDlgExportSelectieMap"
        Me.usrDlgExportSelectieMap.Size = New System.Drawing.Size(544, 30)
        Me.usrDlgExportSelectieMap.TabIndex = 1
        '
        'lblSelecteerMap
        '
        Me.lblSelecteerMap.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelecteerMap.Location = New System.Drawing.Point(80, 32)
        Me.lblSelecteerMap.Name = "lblSelecteerMap"
        Me.lblSelecteerMap.Size = New System.Drawing.Size(440, 23)
        Me.lblSelecteerMap.TabIndex = 0
        Me.lblSelecteerMap.Text = "Klik op Bladeren om de locatie te selecteren waar u de periode wilt opslaan"
        '
        'fmeExtraOpties
        '
        Me.fmeExtraOpties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmeExtraOpties.Controls.Add(Me.edtWachtwoordBevestig)
        Me.fmeExtraOpties.Controls.Add(Me.edtWachtwoord)
        Me.fmeExtraOpties.Controls.Add(Me.lblBevestigWachtwoord)
        Me.fmeExtraOpties.Controls.Add(Me.lblWachtwoord)
        Me.fmeExtraOpties.Location = New System.Drawing.Point(40, 112)
        Me.fmeExtraOpties.Name = "fmeExtraOpties"
        Me.fmeExtraOpties.Size = New System.Drawing.Size(320, 80)
        Me.fmeExtraOpties.SupportThemes = False
        Me.fmeExtraOpties.TabIndex = 3
        Me.fmeExtraOpties.Text = "Wachtwoord instellen"
        '
        'edtWachtwoordBevestig
        '
        Me.edtWachtwoordBevestig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoordBevestig.Location = New System.Drawing.Point(96, 48)
        Me.edtWachtwoordBevestig.Name = "edtWachtwoordBevestig"
        Me.edtWachtwoordBevestig.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoordBevestig.Size = New System.Drawing.Size(207, 21)
        Me.edtWachtwoordBevestig.TabIndex = 3
        '
        'edtWachtwoord
        '
        Me.edtWachtwoord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoord.Location = New System.Drawing.Point(96, 20)
        Me.edtWachtwoord.Name = "edtWachtwoord"
        Me.edtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoord.Size = New System.Drawing.Size(207, 21)
        Me.edtWachtwoord.TabIndex = 1
        '
        'lblBevestigWachtwoord
        '
        Me.lblBevestigWachtwoord.Location = New System.Drawing.Point(32, 52)
        Me.lblBevestigWachtwoord.Name = "lblBevestigWachtwoord"
        Me.lblBevestigWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBevestigWachtwoord.Size = New System.Drawing.Size(50, 23)
        Me.lblBevestigWachtwoord.TabIndex = 2
        Me.lblBevestigWachtwoord.Text = "Bevestig"
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Location = New System.Drawing.Point(16, 24)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWachtwoord.Size = New System.Drawing.Size(67, 23)
        Me.lblWachtwoord.TabIndex = 0
        Me.lblWachtwoord.Text = "Wachtwoord"
        '
        'btnExtraOpties
        '
        Me.btnExtraOpties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtraOpties.Location = New System.Drawing.Point(432, 120)
        Me.btnExtraOpties.Name = "btnExtraOpties"
        Me.btnExtraOpties.Size = New System.Drawing.Size(132, 23)
        Me.btnExtraOpties.TabIndex = 2
        Me.btnExtraOpties.Text = "&Wachtwoord instellen"
        '
        'usrPrdExportSelectieMap
        '
        Me.Controls.Add(Me.fmeExtraOpties)
        Me.Controls.Add(Me.btnExtraOpties)
        Me.Controls.Add(Me.lblSelecteerMap)
        Me.Controls.Add(Me.usrDlgExportSelectieMap)
        Me.Name = "usrPrdExportSelectieMap"
        Me.Size = New System.Drawing.Size(600, 264)
        CType(Me.fmeExtraOpties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeExtraOpties.ResumeLayout(False)
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
