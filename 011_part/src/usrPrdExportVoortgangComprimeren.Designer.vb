Option Strict Off
Option Explicit On

Partial Class usrPrdExportVoortgangComprimeren
	Inherits System.Windows.Forms.UserControl
	
	'UserControl overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents fmeVoortgang As Infragistics.Win.Misc.UltraGroupBox
	Friend WithEvents lblExport As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAdministratie1 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblAdministratie2 As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents lblPrdComprimeerAdmi As Infragistics.Win.Misc.UltraLabel
	Friend WithEvents pgbZipMinor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
	Friend WithEvents pgbZipMajor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
	Friend WithEvents lblFoutmelding As Infragistics.Win.Misc.UltraLabel

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.fmeVoortgang = New Infragistics.Win.Misc.UltraGroupBox()
        Me.lblPrdComprimeerAdmi = New Infragistics.Win.Misc.UltraLabel()
        Me.pgbZipMinor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.pgbZipMajor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.lblAdministratie2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdministratie1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblExport = New Infragistics.Win.Misc.UltraLabel()
        Me.lblFoutmelding = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'fmeVoortgang
        '
        Me.fmeVoortgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmeVoortgang.Controls.Add(Me.lblPrdComprimeerAdmi)
        Me.fmeVoortgang.Controls.Add(Me.pgbZipMinor)
        Me.fmeVoortgang.Controls.Add(Me.pgbZipMajor)
        Me.fmeVoortgang.Controls.Add(Me.lblAdministratie2)
        Me.fmeVoortgang.Controls.Add(Me.lblAdministratie1)
        Me.fmeVoortgang.Controls.Add(Me.lblExport)
        Me.fmeVoortgang.Location = New System.Drawing.Point(32, 24)
        Me.fmeVoortgang.Name = "fmeVoortgang"
        Me.fmeVoortgang.Size = New System.Drawing.Size(608, 144)
        Me.fmeVoortgang.SupportThemes = False
        Me.fmeVoortgang.TabIndex = 0
        '
        'lblPrdComprimeerAdmi
        '
        Me.lblPrdComprimeerAdmi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrdComprimeerAdmi.Location = New System.Drawing.Point(120, 96)
        Me.lblPrdComprimeerAdmi.Name = "lblPrdComprimeerAdmi"
        Me.lblPrdComprimeerAdmi.Size = New System.Drawing.Size(464, 23)
        Me.lblPrdComprimeerAdmi.TabIndex = 5
        Me.lblPrdComprimeerAdmi.Text = "In de code gevuld"
        '
        'pgbZipMinor
        '
        Me.pgbZipMinor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbZipMinor.Location = New System.Drawing.Point(120, 64)
        Me.pgbZipMinor.Name = "pgbZipMinor"
        Me.pgbZipMinor.Size = New System.Drawing.Size(464, 23)
        Me.pgbZipMinor.TabIndex = 4
        Me.pgbZipMinor.Text = "[Formatted]"
        '
        'pgbZipMajor
        '
        Me.pgbZipMajor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbZipMajor.Location = New System.Drawing.Point(120, 32)
        Me.pgbZipMajor.Name = "pgbZipMajor"
        Me.pgbZipMajor.Size = New System.Drawing.Size(464, 23)
        Me.pgbZipMajor.TabIndex = 3
        Me.pgbZipMajor.Text = "[Formatted]"
        '
        'lblAdministratie2
        '
        Appearance28.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblAdministratie2.Appearance = Appearance28
        Me.lblAdministratie2.Location = New System.Drawing.Point(24, 96)
        Me.lblAdministratie2.Name = "lblAdministratie2"
        Me.lblAdministratie2.Size = New System.Drawing.Size(80, 23)
        Me.lblAdministratie2.TabIndex = 2
        Me.lblAdministratie2.Text = "Administratie:"
        '
        'lblAdministratie1
        '
        Appearance29.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblAdministratie1.Appearance = Appearance29
        Me.lblAdministratie1.Location = New System.Drawing.Point(24, 64)
        Me.lblAdministratie1.Name = "lblAdministratie1"
        Me.lblAdministratie1.Size = New System.Drawing.Size(80, 23)
        Me.lblAdministratie1.TabIndex = 1
        Me.lblAdministratie1.Text = "Administratie:"
        '
        'lblExport
        '
        Appearance26.TextHAlign = Infragistics.Win.HAlign.Right
        Me.lblExport.Appearance = Appearance26
        Me.lblExport.Location = New System.Drawing.Point(24, 32)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.Size = New System.Drawing.Size(80, 23)
        Me.lblExport.TabIndex = 0
        Me.lblExport.Text = "Export:"
        '
        'lblFoutmelding
        '
        Me.lblFoutmelding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFoutmelding.Appearance = Appearance27
        Me.lblFoutmelding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoutmelding.Location = New System.Drawing.Point(40, 192)
        Me.lblFoutmelding.Name = "lblFoutmelding"
        Me.lblFoutmelding.Size = New System.Drawing.Size(600, 24)
        Me.lblFoutmelding.TabIndex = 7
        Me.lblFoutmelding.Text = "In code gevuld"
        '
        'usrPrdExportVoortgangComprimeren
        '
        Me.Controls.Add(Me.lblFoutmelding)
        Me.Controls.Add(Me.fmeVoortgang)
        Me.Name = "usrPrdExportVoortgangComprimeren"
        Me.Size = New System.Drawing.Size(680, 240)
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
