<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdExportVoortgangSchrijven
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdmFolderName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdmFileExtName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents fmeVoortgang As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pgbFrkMajor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents pgbFrkMinor As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents UltraLabel4 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrdFileExtName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrdFolderName As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdmFolderName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblAdmFileExtName = New Infragistics.Win.Misc.UltraLabel()
        Me.fmeVoortgang = New Infragistics.Win.Misc.UltraGroupBox()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.pgbFrkMajor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.pgbFrkMinor = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPrdFileExtName = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPrdFolderName = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraLabel1
        '
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(32, 16)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.TabIndex = 0
        Me.UltraLabel1.Text = "Van administratie:"
        '
        'lblAdmFolderName
        '
        Me.lblAdmFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdmFolderName.Location = New System.Drawing.Point(152, 16)
        Me.lblAdmFolderName.Name = "lblAdmFolderName"
        Me.lblAdmFolderName.Size = New System.Drawing.Size(456, 23)
        Me.lblAdmFolderName.TabIndex = 1
        '
        'lblAdmFileExtName
        '
        Me.lblAdmFileExtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdmFileExtName.Location = New System.Drawing.Point(152, 40)
        Me.lblAdmFileExtName.Name = "lblAdmFileExtName"
        Me.lblAdmFileExtName.Size = New System.Drawing.Size(456, 23)
        Me.lblAdmFileExtName.TabIndex = 2
        '
        'fmeVoortgang
        '
        Me.fmeVoortgang.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fmeVoortgang.Controls.Add(Me.pgbFrkMinor)
        Me.fmeVoortgang.Controls.Add(Me.pgbFrkMajor)
        Me.fmeVoortgang.Controls.Add(Me.UltraLabel3)
        Me.fmeVoortgang.Controls.Add(Me.UltraLabel2)
        Me.fmeVoortgang.Location = New System.Drawing.Point(8, 80)
        Me.fmeVoortgang.Name = "fmeVoortgang"
        Me.fmeVoortgang.Size = New System.Drawing.Size(600, 120)
        Me.fmeVoortgang.SupportThemes = False
        Me.fmeVoortgang.TabIndex = 3
        '
        'UltraLabel2
        '
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(32, 32)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(88, 23)
        Me.UltraLabel2.TabIndex = 1
        Me.UltraLabel2.Text = "Export:"
        '
        'UltraLabel3
        '
        Appearance3.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel3.Appearance = Appearance3
        Me.UltraLabel3.Location = New System.Drawing.Point(32, 64)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(88, 23)
        Me.UltraLabel3.TabIndex = 2
        Me.UltraLabel3.Text = "Administratie:"
        '
        'pgbFrkMajor
        '
        Me.pgbFrkMajor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbFrkMajor.Location = New System.Drawing.Point(136, 32)
        Me.pgbFrkMajor.Name = "pgbFrkMajor"
        Me.pgbFrkMajor.Size = New System.Drawing.Size(432, 23)
        Me.pgbFrkMajor.TabIndex = 3
        Me.pgbFrkMajor.Text = "[Formatted]"
        '
        'pgbFrkMinor
        '
        Me.pgbFrkMinor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbFrkMinor.Location = New System.Drawing.Point(136, 64)
        Me.pgbFrkMinor.Name = "pgbFrkMinor"
        Me.pgbFrkMinor.Size = New System.Drawing.Size(432, 23)
        Me.pgbFrkMinor.TabIndex = 4
        Me.pgbFrkMinor.Text = "[Formatted]"
        '
        'UltraLabel4
        '
        Appearance4.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel4.Appearance = Appearance4
        Me.UltraLabel4.Location = New System.Drawing.Point(32, 216)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.TabIndex = 4
        Me.UltraLabel4.Text = "Naar export:"
        '
        'lblPrdFileExtName
        '
        Me.lblPrdFileExtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrdFileExtName.Location = New System.Drawing.Point(152, 240)
        Me.lblPrdFileExtName.Name = "lblPrdFileExtName"
        Me.lblPrdFileExtName.Size = New System.Drawing.Size(456, 23)
        Me.lblPrdFileExtName.TabIndex = 6
        '
        'lblPrdFolderName
        '
        Me.lblPrdFolderName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrdFolderName.Location = New System.Drawing.Point(152, 216)
        Me.lblPrdFolderName.Name = "lblPrdFolderName"
        Me.lblPrdFolderName.Size = New System.Drawing.Size(456, 23)
        Me.lblPrdFolderName.TabIndex = 5
        '
        'usrPrdExportVoortgangSchrijven
        '
        Me.Controls.Add(Me.lblPrdFileExtName)
        Me.Controls.Add(Me.lblPrdFolderName)
        Me.Controls.Add(Me.UltraLabel4)
        Me.Controls.Add(Me.fmeVoortgang)
        Me.Controls.Add(Me.lblAdmFileExtName)
        Me.Controls.Add(Me.lblAdmFolderName)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Name = "usrPrdExportVoortgangSchrijven"
        Me.Size = New System.Drawing.Size(632, 296)
        CType(Me.fmeVoortgang, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
