Partial Public Class frmPrdFormAccnt
    Inherits System.Windows.Forms.Form

#Region " Form Designer Code "
    '********************************************************************************
    '*** Form Designer Creatie                                                    ***
    '*** Nooit Procedures opnemen in dit gedeelte gebruik de Formulier Designer  ***
    '*** om deze code aan te passen.                                             ***
    '********************************************************************************

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tmrFormClose As System.Windows.Forms.Timer
    Public WithEvents grpVoortgang As System.Windows.Forms.GroupBox
    Friend WithEvents usrLblStap2 As usrLbl
    Friend WithEvents usrLblStap5 As usrLbl
    Friend WithEvents usrLblStap4 As usrLbl
    Friend WithEvents usrLblStap3 As usrLbl
    Friend WithEvents usrLblStap1 As usrLbl

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrdFormAccnt))
        Me.tmrFormClose = New System.Windows.Forms.Timer(Me.components)
        Me.grpVoortgang = New System.Windows.Forms.GroupBox
        Me.usrLblStap2 = New usrLbl
        Me.usrLblStap5 = New usrLbl
        Me.usrLblStap4 = New usrLbl
        Me.usrLblStap3 = New usrLbl
        Me.usrLblStap1 = New usrLbl
        Me.grpVoortgang.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpVoortgang
        '
        Me.grpVoortgang.BackColor = System.Drawing.SystemColors.Control
        Me.grpVoortgang.Controls.Add(Me.usrLblStap2)
        Me.grpVoortgang.Controls.Add(Me.usrLblStap5)
        Me.grpVoortgang.Controls.Add(Me.usrLblStap4)
        Me.grpVoortgang.Controls.Add(Me.usrLblStap3)
        Me.grpVoortgang.Controls.Add(Me.usrLblStap1)
        Me.grpVoortgang.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpVoortgang.Location = New System.Drawing.Point(8, 8)
        Me.grpVoortgang.Name = "grpVoortgang"
        Me.grpVoortgang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpVoortgang.Size = New System.Drawing.Size(565, 144)
        Me.grpVoortgang.TabIndex = 6
        Me.grpVoortgang.TabStop = False
        Me.grpVoortgang.Text = "Voortgang"
        '
        'usrLblStap2
        '
        Me.usrLblStap2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrLblStap2.Location = New System.Drawing.Point(16, 52)
        Me.usrLblStap2.Name = "usrLblStap2"
        Me.usrLblStap2.prpHelpContextID = 0
        Me.usrLblStap2.Size = New System.Drawing.Size(536, 16)
        Me.usrLblStap2.TabIndex = 5
        Me.usrLblStap2.Text = "- De gegevens worden gecomprimeerd"
        '
        'usrLblStap5
        '
        Me.usrLblStap5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrLblStap5.Location = New System.Drawing.Point(16, 112)
        Me.usrLblStap5.Name = "usrLblStap5"
        Me.usrLblStap5.prpHelpContextID = 0
        Me.usrLblStap5.Size = New System.Drawing.Size(536, 16)
        Me.usrLblStap5.TabIndex = 8
        Me.usrLblStap5.Text = "- De  periode export is gereed"
        '
        'usrLblStap4
        '
        Me.usrLblStap4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrLblStap4.Location = New System.Drawing.Point(16, 92)
        Me.usrLblStap4.Name = "usrLblStap4"
        Me.usrLblStap4.prpHelpContextID = 0
        Me.usrLblStap4.Size = New System.Drawing.Size(536, 16)
        Me.usrLblStap4.TabIndex = 7
        Me.usrLblStap4.Text = "- De gegevens worden in de periode export geschreven"
        '
        'usrLblStap3
        '
        Me.usrLblStap3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrLblStap3.Location = New System.Drawing.Point(16, 72)
        Me.usrLblStap3.Name = "usrLblStap3"
        Me.usrLblStap3.prpHelpContextID = 0
        Me.usrLblStap3.Size = New System.Drawing.Size(536, 16)
        Me.usrLblStap3.TabIndex = 6
        Me.usrLblStap3.Text = "- Ruimte op de periode export schijf maken"
        '
        'usrLblStap1
        '
        Me.usrLblStap1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.usrLblStap1.Location = New System.Drawing.Point(16, 32)
        Me.usrLblStap1.Name = "usrLblStap1"
        Me.usrLblStap1.prpHelpContextID = 0
        Me.usrLblStap1.Size = New System.Drawing.Size(536, 16)
        Me.usrLblStap1.TabIndex = 4
        Me.usrLblStap1.Text = "- Selecteer de periode export map en vul eventueel het wachtwoord in"
        '
        'frmPrdFormAccnt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(584, 511)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpVoortgang)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = clsMtdConstants.prpFendavelIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrdFormAccnt"
        Me.Text = "  Periode maken of terugzetten"
        Me.grpVoortgang.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
