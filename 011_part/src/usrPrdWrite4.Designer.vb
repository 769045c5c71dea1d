Partial Public Class usrPrdWrite4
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
        Me.grpPrdWrite4 = New System.Windows.Forms.GroupBox
        Me.grpVoortgang = New System.Windows.Forms.GroupBox
        Me.pgbFrkMinor = New System.Windows.Forms.ProgressBar
        Me.pgbFrkMajor = New System.Windows.Forms.ProgressBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.usrBtnPrdWrite4ToWrite1 = New usrBtn
        Me.usrBtnWrite4Ok = New usrBtn
        Me.lblPrdFolderName = New System.Windows.Forms.Label
        Me.lblAdmFolderName = New System.Windows.Forms.Label
        Me.lblAdmFileExtName = New System.Windows.Forms.Label
        Me.lblPrdFileExtName = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpPrdWrite4.SuspendLayout()
        Me.grpVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdWrite4
        '
        Me.grpPrdWrite4.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdWrite4.Controls.Add(Me.grpVoortgang)
        Me.grpPrdWrite4.Controls.Add(Me.usrBtnPrdWrite4ToWrite1)
        Me.grpPrdWrite4.Controls.Add(Me.usrBtnWrite4Ok)
        Me.grpPrdWrite4.Controls.Add(Me.lblPrdFolderName)
        Me.grpPrdWrite4.Controls.Add(Me.lblAdmFolderName)
        Me.grpPrdWrite4.Controls.Add(Me.lblAdmFileExtName)
        Me.grpPrdWrite4.Controls.Add(Me.lblPrdFileExtName)
        Me.grpPrdWrite4.Controls.Add(Me.Label5)
        Me.grpPrdWrite4.Controls.Add(Me.Label1)
        Me.grpPrdWrite4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdWrite4.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdWrite4.Name = "grpPrdWrite4"
        Me.grpPrdWrite4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdWrite4.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdWrite4.TabIndex = 0
        Me.grpPrdWrite4.TabStop = False
        Me.grpPrdWrite4.Text = "Voortgang maken periode uitwisseling"
        '
        'grpVoortgang
        '
        Me.grpVoortgang.BackColor = System.Drawing.SystemColors.Control
        Me.grpVoortgang.Controls.Add(Me.pgbFrkMinor)
        Me.grpVoortgang.Controls.Add(Me.pgbFrkMajor)
        Me.grpVoortgang.Controls.Add(Me.Label2)
        Me.grpVoortgang.Controls.Add(Me.Label3)
        Me.grpVoortgang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpVoortgang.Location = New System.Drawing.Point(9, 68)
        Me.grpVoortgang.Name = "grpVoortgang"
        Me.grpVoortgang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVoortgang.Size = New System.Drawing.Size(549, 169)
        Me.grpVoortgang.TabIndex = 4
        Me.grpVoortgang.TabStop = False
        '
        'pgbFrkMinor
        '
        Me.pgbFrkMinor.Location = New System.Drawing.Point(120, 72)
        Me.pgbFrkMinor.Name = "pgbFrkMinor"
        Me.pgbFrkMinor.Size = New System.Drawing.Size(384, 16)
        Me.pgbFrkMinor.TabIndex = 8
        '
        'pgbFrkMajor
        '
        Me.pgbFrkMajor.Location = New System.Drawing.Point(120, 32)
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
        Me.Label2.Location = New System.Drawing.Point(59, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Export:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(31, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Administratie:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrBtnPrdWrite4ToWrite1
        '
        Me.usrBtnPrdWrite4ToWrite1.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite4ToWrite1.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite4ToWrite1.Enabled = False
        Me.usrBtnPrdWrite4ToWrite1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite4ToWrite1.Location = New System.Drawing.Point(9, 303)
        Me.usrBtnPrdWrite4ToWrite1.Name = "usrBtnPrdWrite4ToWrite1"
        Me.usrBtnPrdWrite4ToWrite1.prpHelpContextID = 0
        Me.usrBtnPrdWrite4ToWrite1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite4ToWrite1.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite4ToWrite1.TabIndex = 16
        Me.usrBtnPrdWrite4ToWrite1.Text = "Vo&rige"
        Me.usrBtnPrdWrite4ToWrite1.Visible = False
        '
        'usrBtnWrite4Ok
        '
        Me.usrBtnWrite4Ok.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnWrite4Ok.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnWrite4Ok.Enabled = False
        Me.usrBtnWrite4Ok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnWrite4Ok.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnWrite4Ok.Name = "usrBtnWrite4Ok"
        Me.usrBtnWrite4Ok.prpHelpContextID = 0
        Me.usrBtnWrite4Ok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnWrite4Ok.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnWrite4Ok.TabIndex = 18
        Me.usrBtnWrite4Ok.Text = "&Ok"
        '
        'lblPrdFolderName
        '
        Me.lblPrdFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdFolderName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdFolderName.Location = New System.Drawing.Point(97, 248)
        Me.lblPrdFolderName.Name = "lblPrdFolderName"
        Me.lblPrdFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdFolderName.Size = New System.Drawing.Size(456, 13)
        Me.lblPrdFolderName.TabIndex = 14
        Me.lblPrdFolderName.UseMnemonic = False
        '
        'lblAdmFolderName
        '
        Me.lblAdmFolderName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmFolderName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmFolderName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmFolderName.Location = New System.Drawing.Point(97, 28)
        Me.lblAdmFolderName.Name = "lblAdmFolderName"
        Me.lblAdmFolderName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmFolderName.Size = New System.Drawing.Size(456, 13)
        Me.lblAdmFolderName.TabIndex = 2
        Me.lblAdmFolderName.UseMnemonic = False
        '
        'lblAdmFileExtName
        '
        Me.lblAdmFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdmFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdmFileExtName.Location = New System.Drawing.Point(97, 48)
        Me.lblAdmFileExtName.Name = "lblAdmFileExtName"
        Me.lblAdmFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdmFileExtName.Size = New System.Drawing.Size(456, 13)
        Me.lblAdmFileExtName.TabIndex = 3
        Me.lblAdmFileExtName.UseMnemonic = False
        '
        'lblPrdFileExtName
        '
        Me.lblPrdFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdFileExtName.Location = New System.Drawing.Point(97, 268)
        Me.lblPrdFileExtName.Name = "lblPrdFileExtName"
        Me.lblPrdFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdFileExtName.Size = New System.Drawing.Size(456, 13)
        Me.lblPrdFileExtName.TabIndex = 15
        Me.lblPrdFileExtName.UseMnemonic = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(27, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Naar export:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(95, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Van administratie:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrPrdWrite4
        '
        Me.Controls.Add(Me.grpPrdWrite4)
        Me.Name = "usrPrdWrite4"
        Me.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdWrite4.ResumeLayout(False)
        Me.grpVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents grpPrdWrite4 As System.Windows.Forms.GroupBox
    Public WithEvents usrBtnPrdWrite4ToWrite1 As usrBtn
    Public WithEvents usrBtnWrite4Ok As usrBtn
    Public WithEvents lblAdmFolderName As System.Windows.Forms.Label
    Public WithEvents lblAdmFileExtName As System.Windows.Forms.Label
    Public WithEvents lblPrdFolderName As System.Windows.Forms.Label
    Public WithEvents lblPrdFileExtName As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents grpVoortgang As System.Windows.Forms.GroupBox
    Friend WithEvents pgbFrkMinor As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbFrkMajor As System.Windows.Forms.ProgressBar

End Class
