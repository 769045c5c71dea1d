Partial Class usrBupStatus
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

    Friend WithEvents pgbBackup As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaam As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblStation As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBackupStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents edtBackupNaam As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents edtBackupStation As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblHuidigeAdmi As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblAdmiNuUnzipped As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pgbBackup = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar
        Me.edtBackupNaam = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.edtBackupStation = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaam = New Infragistics.Win.Misc.UltraLabel
        Me.lblStation = New Infragistics.Win.Misc.UltraLabel
        Me.lblBackupStatus = New Infragistics.Win.Misc.UltraLabel
        Me.lblHuidigeAdmi = New Infragistics.Win.Misc.UltraLabel
        Me.lblAdmiNuUnzipped = New Infragistics.Win.Misc.UltraLabel
        CType(Me.edtBackupNaam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtBackupStation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgbBackup
        '
        Me.pgbBackup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbBackup.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        Me.pgbBackup.Location = New System.Drawing.Point(144, 149)
        Me.pgbBackup.Name = "pgbBackup"
        Me.pgbBackup.Size = New System.Drawing.Size(456, 20)
        Me.pgbBackup.TabIndex = 6
        Me.pgbBackup.Text = "[Formatted]"
        '
        'edtBackupNaam
        '
        Me.edtBackupNaam.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtBackupNaam.Enabled = False
        Me.edtBackupNaam.Location = New System.Drawing.Point(144, 119)
        Me.edtBackupNaam.Name = "edtBackupNaam"
        Me.edtBackupNaam.Size = New System.Drawing.Size(458, 21)
        Me.edtBackupNaam.TabIndex = 4
        Me.edtBackupNaam.Text = "in code gevuld"
        '
        'edtBackupStation
        '
        Me.edtBackupStation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtBackupStation.Enabled = False
        Me.edtBackupStation.Location = New System.Drawing.Point(144, 89)
        Me.edtBackupStation.Name = "edtBackupStation"
        Me.edtBackupStation.Size = New System.Drawing.Size(458, 21)
        Me.edtBackupStation.TabIndex = 2
        Me.edtBackupStation.Text = "in code gevuld"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(34, 149)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status:"
        '
        'lblNaam
        '
        Me.lblNaam.Location = New System.Drawing.Point(34, 119)
        Me.lblNaam.Name = "lblNaam"
        Me.lblNaam.TabIndex = 3
        Me.lblNaam.Text = "Naam:"
        '
        'lblStation
        '
        Me.lblStation.Location = New System.Drawing.Point(34, 89)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.TabIndex = 1
        Me.lblStation.Text = "Doel locatie:"
        '
        'lblBackupStatus
        '
        Me.lblBackupStatus.Location = New System.Drawing.Point(34, 39)
        Me.lblBackupStatus.Name = "lblBackupStatus"
        Me.lblBackupStatus.Size = New System.Drawing.Size(566, 23)
        Me.lblBackupStatus.TabIndex = 0
        Me.lblBackupStatus.Text = "In code gevuld"
        '
        'lblHuidigeAdmi
        '
        Me.lblHuidigeAdmi.Location = New System.Drawing.Point(34, 179)
        Me.lblHuidigeAdmi.Name = "lblHuidigeAdmi"
        Me.lblHuidigeAdmi.Size = New System.Drawing.Size(102, 23)
        Me.lblHuidigeAdmi.TabIndex = 7
        Me.lblHuidigeAdmi.Text = "In code gevuld"
        '
        'lblAdmiNuUnzipped
        '
        Me.lblAdmiNuUnzipped.Location = New System.Drawing.Point(144, 179)
        Me.lblAdmiNuUnzipped.Name = "lblAdmiNuUnzipped"
        Me.lblAdmiNuUnzipped.Size = New System.Drawing.Size(456, 23)
        Me.lblAdmiNuUnzipped.TabIndex = 8
        Me.lblAdmiNuUnzipped.Text = "in code gevuld"
        '
        'usrBupStatus
        '
        Me.Controls.Add(Me.lblHuidigeAdmi)
        Me.Controls.Add(Me.lblAdmiNuUnzipped)
        Me.Controls.Add(Me.pgbBackup)
        Me.Controls.Add(Me.edtBackupNaam)
        Me.Controls.Add(Me.edtBackupStation)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblNaam)
        Me.Controls.Add(Me.lblStation)
        Me.Controls.Add(Me.lblBackupStatus)
        Me.Name = "usrBupStatus"
        Me.Size = New System.Drawing.Size(636, 248)
        CType(Me.edtBackupNaam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtBackupStation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
