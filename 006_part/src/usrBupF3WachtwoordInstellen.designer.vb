<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrBupF3WachtwoordInstellen
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBevestigWachtwoord As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.lblBevestigWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.edtWachtwoord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.edtWachtwoordBevestig = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Location = New System.Drawing.Point(40, 40)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWachtwoord.Size = New System.Drawing.Size(67, 23)
        Me.lblWachtwoord.TabIndex = 0
        Me.lblWachtwoord.Text = "Wachtwoord"
        '
        'lblBevestigWachtwoord
        '
        Me.lblBevestigWachtwoord.Location = New System.Drawing.Point(60, 68)
        Me.lblBevestigWachtwoord.Name = "lblBevestigWachtwoord"
        Me.lblBevestigWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBevestigWachtwoord.Size = New System.Drawing.Size(50, 23)
        Me.lblBevestigWachtwoord.TabIndex = 2
        Me.lblBevestigWachtwoord.Text = "Bevestig"
        '
        'edtWachtwoord
        '
        Me.edtWachtwoord.Location = New System.Drawing.Point(124, 36)
        Me.edtWachtwoord.Name = "edtWachtwoord"
        Me.edtWachtwoord.NullText = "Vul hier uw wachtwoord in"
        Me.edtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoord.Size = New System.Drawing.Size(239, 21)
        Me.edtWachtwoord.TabIndex = 1
        '
        'edtWachtwoordBevestig
        '
        Me.edtWachtwoordBevestig.Location = New System.Drawing.Point(124, 64)
        Me.edtWachtwoordBevestig.Name = "edtWachtwoordBevestig"
        Me.edtWachtwoordBevestig.NullText = "Bevestig uw wachtwoord"
        Me.edtWachtwoordBevestig.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoordBevestig.Size = New System.Drawing.Size(239, 21)
        Me.edtWachtwoordBevestig.TabIndex = 3
        '
        'usrBupF3WachtwoordInstellen
        '
        Me.Controls.Add(Me.edtWachtwoordBevestig)
        Me.Controls.Add(Me.edtWachtwoord)
        Me.Controls.Add(Me.lblBevestigWachtwoord)
        Me.Controls.Add(Me.lblWachtwoord)
        Me.Name = "usrBupF3WachtwoordInstellen"
        Me.Size = New System.Drawing.Size(428, 136)
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edtWachtwoordBevestig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents edtWachtwoord As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents edtWachtwoordBevestig As Infragistics.Win.UltraWinEditors.UltraTextEditor

End Class
