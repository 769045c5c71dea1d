Partial Class usrPrdImportVoortgangDecomprimeren
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.fmeVoortgang = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblAdmFolderName = New Infragistics.Win.Misc.UltraLabel
        Me.pgbZupMinor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.pgbZupMajor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.lblAdministratie2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblAdministratie1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblImport = New Infragistics.Win.Misc.UltraLabel
        Me.lblFoutmelding = New Infragistics.Win.Misc.UltraLabel
        Me.lblAdmFileExtName = New Infragistics.Win.Misc.UltraLabel
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'fmeVoortgang
        '
        Me.fmeVoortgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmeVoortgang.Controls.Add(Me.lblAdmFileExtName)
        Me.fmeVoortgang.Controls.Add(Me.lblAdmFolderName)
        Me.fmeVoortgang.Controls.Add(Me.pgbZupMinor)
        Me.fmeVoortgang.Controls.Add(Me.pgbZupMajor)
        Me.fmeVoortgang.Controls.Add(Me.lblAdministratie2)
        Me.fmeVoortgang.Controls.Add(Me.lblAdministratie1)
        Me.fmeVoortgang.Controls.Add(Me.lblImport)
        Me.fmeVoortgang.Location = New System.Drawing.Point(36, 24)
        Me.fmeVoortgang.Name = "fmeVoortgang"
        Me.fmeVoortgang.Size = New System.Drawing.Size(608, 144)
        Me.fmeVoortgang.SupportThemes = False
        Me.fmeVoortgang.TabIndex = 8
        '
        'lblAdmFolderName
        '
        Me.lblAdmFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdmFolderName.Location = New System.Drawing.Point(120, 88)
        Me.lblAdmFolderName.Name = "lblAdmFolderName"
        Me.lblAdmFolderName.Size = New System.Drawing.Size(464, 23)
        Me.lblAdmFolderName.TabIndex = 5
        Me.lblAdmFolderName.Text = "In de code gevuld"
        '
        'pgbZupMinor
        '
        Me.pgbZupMinor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbZupMinor.Location = New System.Drawing.Point(120, 56)
        Me.pgbZupMinor.Name = "pgbZupMinor"
        Me.pgbZupMinor.Size = New System.Drawing.Size(464, 23)
        Me.pgbZupMinor.TabIndex = 4
        Me.pgbZupMinor.Text = "[Formatted]"
        '
        'pgbZupMajor
        '
        Me.pgbZupMajor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbZupMajor.Location = New System.Drawing.Point(120, 24)
        Me.pgbZupMajor.Name = "pgbZupMajor"
        Me.pgbZupMajor.Size = New System.Drawing.Size(464, 23)
        Me.pgbZupMajor.TabIndex = 3
        Me.pgbZupMajor.Text = "[Formatted]"
        '
        'lblAdministratie2
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblAdministratie2.Appearance = Appearance1
        Me.lblAdministratie2.Location = New System.Drawing.Point(24, 88)
        Me.lblAdministratie2.Name = "lblAdministratie2"
        Me.lblAdministratie2.Size = New System.Drawing.Size(80, 23)
        Me.lblAdministratie2.TabIndex = 2
        Me.lblAdministratie2.Text = "Administratie:"
        '
        'lblAdministratie1
        '
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblAdministratie1.Appearance = Appearance2
        Me.lblAdministratie1.Location = New System.Drawing.Point(24, 56)
        Me.lblAdministratie1.Name = "lblAdministratie1"
        Me.lblAdministratie1.Size = New System.Drawing.Size(80, 23)
        Me.lblAdministratie1.TabIndex = 1
        Me.lblAdministratie1.Text = "Administratie:"
        '
        'lblImport
        '
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblImport.Appearance = Appearance3
        Me.lblImport.Location = New System.Drawing.Point(24, 24)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(80, 23)
        Me.lblImport.TabIndex = 0
        Me.lblImport.Text = "Import:"
        '
        'lblFoutmelding
        '
        Me.lblFoutmelding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFoutmelding.Appearance = Appearance4
        Me.lblFoutmelding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoutmelding.Location = New System.Drawing.Point(44, 192)
        Me.lblFoutmelding.Name = "lblFoutmelding"
        Me.lblFoutmelding.Size = New System.Drawing.Size(600, 24)
        Me.lblFoutmelding.TabIndex = 9
        Me.lblFoutmelding.Text = "In code gevuld"
        '
        'lblAdmFileExtName
        '
        Me.lblAdmFileExtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdmFileExtName.Location = New System.Drawing.Point(120, 112)
        Me.lblAdmFileExtName.Name = "lblAdmFileExtName"
        Me.lblAdmFileExtName.Size = New System.Drawing.Size(464, 23)
        Me.lblAdmFileExtName.TabIndex = 6
        Me.lblAdmFileExtName.Text = "In de code gevuld"
        '
        'usrPrdImportVoortgangDecomprimeren
        '
        Me.Controls.Add(Me.fmeVoortgang)
        Me.Controls.Add(Me.lblFoutmelding)
        Me.Name = "usrPrdImportVoortgangDecomprimeren"
        Me.Size = New System.Drawing.Size(680, 240)
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents fmeVoortgang As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents pgbZupMinor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents pgbZupMajor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblAdministratie2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdministratie1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblFoutmelding As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdmFolderName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblImport As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdmFileExtName As Infragistics.Win.Misc.UltraLabel

End Class
