Imports DorbeRel.ssnControls1000

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdRead4
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public WithEvents grpPrdRead4 As System.Windows.Forms.GroupBox
    Public WithEvents grpVoortgang As System.Windows.Forms.GroupBox
    Friend WithEvents pgbZupMinor As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbZupMajor As System.Windows.Forms.ProgressBar
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents usrBtnRead4Ok As usrBtn
    Public WithEvents lblAdmReadFolderName As System.Windows.Forms.Label
    Public WithEvents lblAdmReadFileExtName As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpPrdRead4 = New System.Windows.Forms.GroupBox
        Me.grpVoortgang = New System.Windows.Forms.GroupBox
        Me.pgbZupMinor = New System.Windows.Forms.ProgressBar
        Me.pgbZupMajor = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblAdmReadFolderName = New System.Windows.Forms.Label
        Me.lblAdmReadFileExtName = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.usrBtnRead4Ok = New usrBtn
        Me.grpPrdRead4.SuspendLayout()
        Me.grpVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdRead4
        '
        Me.grpPrdRead4.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdRead4.Controls.Add(Me.grpVoortgang)
        Me.grpPrdRead4.Controls.Add(Me.usrBtnRead4Ok)
        Me.grpPrdRead4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdRead4.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdRead4.Name = "grpPrdRead4"
        Me.grpPrdRead4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdRead4.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdRead4.TabIndex = 1
        Me.grpPrdRead4.TabStop = False
        Me.grpPrdRead4.Text = "Decomprimeren van de periode administratie"
        '
        'grpVoortgang
        '
        Me.grpVoortgang.BackColor = System.Drawing.SystemColors.Control
        Me.grpVoortgang.Controls.Add(Me.pgbZupMinor)
        Me.grpVoortgang.Controls.Add(Me.pgbZupMajor)
        Me.grpVoortgang.Controls.Add(Me.Label2)
        Me.grpVoortgang.Controls.Add(Me.Label3)
        Me.grpVoortgang.Controls.Add(Me.lblAdmReadFolderName)
        Me.grpVoortgang.Controls.Add(Me.lblAdmReadFileExtName)
        Me.grpVoortgang.Controls.Add(Me.Label4)
        Me.grpVoortgang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpVoortgang.Location = New System.Drawing.Point(9, 76)
        Me.grpVoortgang.Name = "grpVoortgang"
        Me.grpVoortgang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVoortgang.Size = New System.Drawing.Size(549, 149)
        Me.grpVoortgang.TabIndex = 4
        Me.grpVoortgang.TabStop = False
        '
        'pgbZupMinor
        '
        Me.pgbZupMinor.Location = New System.Drawing.Point(115, 62)
        Me.pgbZupMinor.Name = "pgbZupMinor"
        Me.pgbZupMinor.Size = New System.Drawing.Size(384, 16)
        Me.pgbZupMinor.TabIndex = 8
        '
        'pgbZupMajor
        '
        Me.pgbZupMajor.Location = New System.Drawing.Point(115, 22)
        Me.pgbZupMajor.Name = "pgbZupMajor"
        Me.pgbZupMajor.Size = New System.Drawing.Size(384, 16)
        Me.pgbZupMajor.TabIndex = 6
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
        'lblAdmReadFolderName
        '
        Me.lblAdmReadFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmReadFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmReadFolderName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmReadFolderName.Location = New System.Drawing.Point(114, 96)
        Me.lblAdmReadFolderName.Name = "lblAdmReadFolderName"
        Me.lblAdmReadFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmReadFolderName.Size = New System.Drawing.Size(398, 13)
        Me.lblAdmReadFolderName.TabIndex = 10
        Me.lblAdmReadFolderName.UseMnemonic = False
        '
        'lblAdmReadFileExtName
        '
        Me.lblAdmReadFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmReadFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmReadFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmReadFileExtName.Location = New System.Drawing.Point(114, 120)
        Me.lblAdmReadFileExtName.Name = "lblAdmReadFileExtName"
        Me.lblAdmReadFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmReadFileExtName.Size = New System.Drawing.Size(398, 16)
        Me.lblAdmReadFileExtName.TabIndex = 12
        Me.lblAdmReadFileExtName.UseMnemonic = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(39, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Administratie:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrBtnRead4Ok
        '
        Me.usrBtnRead4Ok.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnRead4Ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnRead4Ok.Enabled = False
        Me.usrBtnRead4Ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnRead4Ok.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnRead4Ok.Name = "usrBtnRead4Ok"
        Me.usrBtnRead4Ok.prpHelpContextID = 0
        Me.usrBtnRead4Ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnRead4Ok.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnRead4Ok.TabIndex = 18
        Me.usrBtnRead4Ok.Text = "&Ok"
        '
        'usrPrdRead4
        '
        Me.Controls.Add(Me.grpPrdRead4)
        Me.Name = "usrPrdRead4"
        Me.Size = New System.Drawing.Size(568, 344)
        Me.grpPrdRead4.ResumeLayout(False)
        Me.grpVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
