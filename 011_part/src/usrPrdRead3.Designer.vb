<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdRead3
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

    Public WithEvents grpPrdRead3 As System.Windows.Forms.GroupBox
    Public WithEvents lblAdmReadFolderName As System.Windows.Forms.Label
    Public WithEvents lblPrdReadFolderName As System.Windows.Forms.Label
    Public WithEvents lblPrdReadFileExtName As System.Windows.Forms.Label
    Public WithEvents lblAdmReadFileExtName As System.Windows.Forms.Label
    Public WithEvents usrBtnRead3Sluiten As usrBtn
    Public WithEvents grpVoortgang As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pgbFrkMinor As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbFrkMajor As System.Windows.Forms.ProgressBar

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpPrdRead3 = New System.Windows.Forms.GroupBox
        Me.grpVoortgang = New System.Windows.Forms.GroupBox
        Me.pgbFrkMinor = New System.Windows.Forms.ProgressBar
        Me.pgbFrkMajor = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.usrBtnRead3Sluiten = New usrBtn()
        Me.lblAdmReadFolderName = New System.Windows.Forms.Label
        Me.lblPrdReadFolderName = New System.Windows.Forms.Label
        Me.lblPrdReadFileExtName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblAdmReadFileExtName = New System.Windows.Forms.Label
        Me.grpPrdRead3.SuspendLayout()
        Me.grpVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdRead3
        '
        Me.grpPrdRead3.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdRead3.Controls.Add(Me.grpVoortgang)
        Me.grpPrdRead3.Controls.Add(Me.usrBtnRead3Sluiten)
        Me.grpPrdRead3.Controls.Add(Me.lblAdmReadFolderName)
        Me.grpPrdRead3.Controls.Add(Me.lblPrdReadFolderName)
        Me.grpPrdRead3.Controls.Add(Me.lblPrdReadFileExtName)
        Me.grpPrdRead3.Controls.Add(Me.Label1)
        Me.grpPrdRead3.Controls.Add(Me.Label5)
        Me.grpPrdRead3.Controls.Add(Me.lblAdmReadFileExtName)
        Me.grpPrdRead3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdRead3.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdRead3.Name = "grpPrdRead3"
        Me.grpPrdRead3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdRead3.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdRead3.TabIndex = 0
        Me.grpPrdRead3.TabStop = False
        Me.grpPrdRead3.Text = "Voortgang terugzetten administratie"
        '
        'grpVoortgang
        '
        Me.grpVoortgang.BackColor = System.Drawing.SystemColors.Control
        Me.grpVoortgang.Controls.Add(Me.pgbFrkMinor)
        Me.grpVoortgang.Controls.Add(Me.pgbFrkMajor)
        Me.grpVoortgang.Controls.Add(Me.Label2)
        Me.grpVoortgang.Controls.Add(Me.Label3)
        Me.grpVoortgang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpVoortgang.Location = New System.Drawing.Point(9, 76)
        Me.grpVoortgang.Name = "grpVoortgang"
        Me.grpVoortgang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVoortgang.Size = New System.Drawing.Size(549, 149)
        Me.grpVoortgang.TabIndex = 4
        Me.grpVoortgang.TabStop = False
        '
        'pgbFrkMinor
        '
        Me.pgbFrkMinor.Location = New System.Drawing.Point(115, 62)
        Me.pgbFrkMinor.Name = "pgbFrkMinor"
        Me.pgbFrkMinor.Size = New System.Drawing.Size(384, 16)
        Me.pgbFrkMinor.TabIndex = 8
        '
        'pgbFrkMajor
        '
        Me.pgbFrkMajor.Location = New System.Drawing.Point(115, 22)
        Me.pgbFrkMajor.Name = "pgbFrkMajor"
        Me.pgbFrkMajor.Size = New System.Drawing.Size(384, 16)
        Me.pgbFrkMajor.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(54, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(46, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Periode:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(26, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Administratie:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrBtnRead3Sluiten
        '
        Me.usrBtnRead3Sluiten.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnRead3Sluiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnRead3Sluiten.Enabled = False
        Me.usrBtnRead3Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnRead3Sluiten.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnRead3Sluiten.Name = "usrBtnRead3Sluiten"
        Me.usrBtnRead3Sluiten.prpHelpContextID = 0
        Me.usrBtnRead3Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnRead3Sluiten.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnRead3Sluiten.TabIndex = 18
        Me.usrBtnRead3Sluiten.Text = "Ann&uleren"
        '
        'lblAdmReadFolderName
        '
        Me.lblAdmReadFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmReadFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmReadFolderName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmReadFolderName.Location = New System.Drawing.Point(114, 244)
        Me.lblAdmReadFolderName.Name = "lblAdmReadFolderName"
        Me.lblAdmReadFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmReadFolderName.Size = New System.Drawing.Size(438, 13)
        Me.lblAdmReadFolderName.TabIndex = 14
        Me.lblAdmReadFolderName.UseMnemonic = False
        '
        'lblPrdReadFolderName
        '
        Me.lblPrdReadFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdReadFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdReadFolderName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdReadFolderName.Location = New System.Drawing.Point(114, 36)
        Me.lblPrdReadFolderName.Name = "lblPrdReadFolderName"
        Me.lblPrdReadFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdReadFolderName.Size = New System.Drawing.Size(438, 13)
        Me.lblPrdReadFolderName.TabIndex = 2
        Me.lblPrdReadFolderName.UseMnemonic = False
        '
        'lblPrdReadFileExtName
        '
        Me.lblPrdReadFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdReadFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdReadFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdReadFileExtName.Location = New System.Drawing.Point(114, 56)
        Me.lblPrdReadFileExtName.Name = "lblPrdReadFileExtName"
        Me.lblPrdReadFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdReadFileExtName.Size = New System.Drawing.Size(438, 13)
        Me.lblPrdReadFileExtName.TabIndex = 3
        Me.lblPrdReadFileExtName.UseMnemonic = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Van periode:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(99, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Naar administratie:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAdmReadFileExtName
        '
        Me.lblAdmReadFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmReadFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmReadFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmReadFileExtName.Location = New System.Drawing.Point(114, 264)
        Me.lblAdmReadFileExtName.Name = "lblAdmReadFileExtName"
        Me.lblAdmReadFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmReadFileExtName.Size = New System.Drawing.Size(438, 13)
        Me.lblAdmReadFileExtName.TabIndex = 15
        Me.lblAdmReadFileExtName.UseMnemonic = False
        '
        'usrPrdRead3
        '
        Me.Controls.Add(Me.grpPrdRead3)
        Me.Name = "usrPrdRead3"
        Me.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdRead3.ResumeLayout(False)
        Me.grpVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
