Option Strict Off
Option Explicit On

Imports brilariaControls1000.Usercontrols

Partial Public Class usrPrdWrite2
    Inherits System.Windows.Forms.UserControl

#Region " Public Components . "

    Private components As System.ComponentModel.IContainer
    Public WithEvents grpVoortgang As System.Windows.Forms.GroupBox
    Friend WithEvents pgbZipMinor As System.Windows.Forms.ProgressBar
    Friend WithEvents pgbZipMajor As System.Windows.Forms.ProgressBar
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblPrdComprimeerAdmi As System.Windows.Forms.Label
    Public WithEvents usrBtnPrdWrite2ToWrite1 As usrBtn
    Public WithEvents usrBtnPrdWrite2Sluiten As usrBtn
    Public WithEvents grpPrdWrite2 As System.Windows.Forms.GroupBox
#End Region

#Region " Windows Form Designer generated code . "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpPrdWrite2 = New System.Windows.Forms.GroupBox()
        Me.usrBtnPrdWrite2Sluiten = New usrBtn()
        Me.usrBtnPrdWrite2ToWrite1 = New usrBtn()
        Me.grpVoortgang = New System.Windows.Forms.GroupBox()
        Me.pgbZipMinor = New System.Windows.Forms.ProgressBar()
        Me.pgbZipMajor = New System.Windows.Forms.ProgressBar()
        Me.lblPrdComprimeerAdmi = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpPrdWrite2.SuspendLayout()
        Me.grpVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdWrite2
        '
        Me.grpPrdWrite2.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdWrite2.Controls.Add(Me.usrBtnPrdWrite2Sluiten)
        Me.grpPrdWrite2.Controls.Add(Me.usrBtnPrdWrite2ToWrite1)
        Me.grpPrdWrite2.Controls.Add(Me.grpVoortgang)
        Me.grpPrdWrite2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdWrite2.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdWrite2.Name = "grpPrdWrite2"
        Me.grpPrdWrite2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdWrite2.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdWrite2.TabIndex = 1
        Me.grpPrdWrite2.TabStop = False
        Me.grpPrdWrite2.Text = "Comprimeren van de te exporteren gegevens"
        '
        'usrBtnPrdWrite2Sluiten
        '
        Me.usrBtnPrdWrite2Sluiten.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite2Sluiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite2Sluiten.Enabled = False
        Me.usrBtnPrdWrite2Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite2Sluiten.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnPrdWrite2Sluiten.Name = "usrBtnPrdWrite2Sluiten"
        Me.usrBtnPrdWrite2Sluiten.prpHelpContextID = 0
        Me.usrBtnPrdWrite2Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite2Sluiten.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite2Sluiten.TabIndex = 7
        Me.usrBtnPrdWrite2Sluiten.Text = "Ann&uleren"
        '
        'usrBtnPrdWrite2ToWrite1
        '
        Me.usrBtnPrdWrite2ToWrite1.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite2ToWrite1.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite2ToWrite1.Enabled = False
        Me.usrBtnPrdWrite2ToWrite1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite2ToWrite1.Location = New System.Drawing.Point(9, 303)
        Me.usrBtnPrdWrite2ToWrite1.Name = "usrBtnPrdWrite2ToWrite1"
        Me.usrBtnPrdWrite2ToWrite1.prpHelpContextID = 0
        Me.usrBtnPrdWrite2ToWrite1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite2ToWrite1.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite2ToWrite1.TabIndex = 5
        Me.usrBtnPrdWrite2ToWrite1.Text = "&Vorige"
        '
        'grpVoortgang
        '
        Me.grpVoortgang.BackColor = System.Drawing.SystemColors.Control
        Me.grpVoortgang.Controls.Add(Me.pgbZipMinor)
        Me.grpVoortgang.Controls.Add(Me.pgbZipMajor)
        Me.grpVoortgang.Controls.Add(Me.lblPrdComprimeerAdmi)
        Me.grpVoortgang.Controls.Add(Me.Label2)
        Me.grpVoortgang.Controls.Add(Me.Label3)
        Me.grpVoortgang.Controls.Add(Me.Label4)
        Me.grpVoortgang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpVoortgang.Location = New System.Drawing.Point(9, 68)
        Me.grpVoortgang.Name = "grpVoortgang"
        Me.grpVoortgang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVoortgang.Size = New System.Drawing.Size(549, 169)
        Me.grpVoortgang.TabIndex = 4
        Me.grpVoortgang.TabStop = False
        '
        'pgbZipMinor
        '
        Me.pgbZipMinor.Location = New System.Drawing.Point(120, 72)
        Me.pgbZipMinor.Name = "pgbZipMinor"
        Me.pgbZipMinor.Size = New System.Drawing.Size(384, 16)
        Me.pgbZipMinor.TabIndex = 8
        '
        'pgbZipMajor
        '
        Me.pgbZipMajor.Location = New System.Drawing.Point(120, 32)
        Me.pgbZipMajor.Name = "pgbZipMajor"
        Me.pgbZipMajor.Size = New System.Drawing.Size(384, 16)
        Me.pgbZipMajor.TabIndex = 6
        '
        'lblPrdComprimeerAdmi
        '
        Me.lblPrdComprimeerAdmi.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdComprimeerAdmi.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdComprimeerAdmi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdComprimeerAdmi.Location = New System.Drawing.Point(120, 104)
        Me.lblPrdComprimeerAdmi.Name = "lblPrdComprimeerAdmi"
        Me.lblPrdComprimeerAdmi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdComprimeerAdmi.Size = New System.Drawing.Size(384, 19)
        Me.lblPrdComprimeerAdmi.TabIndex = 10
        Me.lblPrdComprimeerAdmi.UseMnemonic = False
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(30, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Administratie:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrPrdWrite2
        '
        Me.Controls.Add(Me.grpPrdWrite2)
        Me.Name = "usrPrdWrite2"
        Me.Size = New System.Drawing.Size(568, 344)
        Me.grpPrdWrite2.ResumeLayout(False)
        Me.grpVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
