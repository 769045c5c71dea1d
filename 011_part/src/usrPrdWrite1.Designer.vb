<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdWrite1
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
        Me.grpPrdWrite1 = New System.Windows.Forms.GroupBox
        Me.lblPeriodeNummer = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPeriodeTotEnMet = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ustTxtBevestiging = New usrTxt
        Me.lblBevestiging = New System.Windows.Forms.Label
        Me.usrTxtWachtwoord = New usrTxt
        Me.usrDlgFolderPrdWrite = New usrDlgFolder
        Me.usrLvwPrdTo = New usrLvwFile
        Me.usrBtnPrdWrite1Verversen = New usrBtn
        Me.usrBtnPrdWrite1Sluiten = New usrBtn
        Me.usrBtnPrdWrite1ToWrite2 = New usrBtn
        Me.lblDatumExport = New System.Windows.Forms.Label
        Me.lblPrdFileExtName = New System.Windows.Forms.Label
        Me.lblDatum = New System.Windows.Forms.Label
        Me.lblWachtwoord = New System.Windows.Forms.Label
        Me.lblExport = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpPrdWrite1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdWrite1
        '
        Me.grpPrdWrite1.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdWrite1.Controls.Add(Me.lblPeriodeNummer)
        Me.grpPrdWrite1.Controls.Add(Me.Label4)
        Me.grpPrdWrite1.Controls.Add(Me.lblPeriodeTotEnMet)
        Me.grpPrdWrite1.Controls.Add(Me.Label2)
        Me.grpPrdWrite1.Controls.Add(Me.ustTxtBevestiging)
        Me.grpPrdWrite1.Controls.Add(Me.lblBevestiging)
        Me.grpPrdWrite1.Controls.Add(Me.usrTxtWachtwoord)
        Me.grpPrdWrite1.Controls.Add(Me.usrDlgFolderPrdWrite)
        Me.grpPrdWrite1.Controls.Add(Me.usrLvwPrdTo)
        Me.grpPrdWrite1.Controls.Add(Me.usrBtnPrdWrite1Verversen)
        Me.grpPrdWrite1.Controls.Add(Me.usrBtnPrdWrite1Sluiten)
        Me.grpPrdWrite1.Controls.Add(Me.usrBtnPrdWrite1ToWrite2)
        Me.grpPrdWrite1.Controls.Add(Me.lblDatumExport)
        Me.grpPrdWrite1.Controls.Add(Me.lblPrdFileExtName)
        Me.grpPrdWrite1.Controls.Add(Me.lblDatum)
        Me.grpPrdWrite1.Controls.Add(Me.lblWachtwoord)
        Me.grpPrdWrite1.Controls.Add(Me.lblExport)
        Me.grpPrdWrite1.Controls.Add(Me.Label6)
        Me.grpPrdWrite1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdWrite1.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdWrite1.Name = "grpPrdWrite1"
        Me.grpPrdWrite1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdWrite1.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdWrite1.TabIndex = 0
        Me.grpPrdWrite1.TabStop = False
        Me.grpPrdWrite1.Text = "Export map selecteren en eventueel wachtwoord invoeren"
        '
        'lblPeriodeNummer
        '
        Me.lblPeriodeNummer.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodeNummer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeriodeNummer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriodeNummer.Location = New System.Drawing.Point(448, 53)
        Me.lblPeriodeNummer.Name = "lblPeriodeNummer"
        Me.lblPeriodeNummer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPeriodeNummer.Size = New System.Drawing.Size(104, 13)
        Me.lblPeriodeNummer.TabIndex = 17
        Me.lblPeriodeNummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(384, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Periode nr:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriodeTotEnMet
        '
        Me.lblPeriodeTotEnMet.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodeTotEnMet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeriodeTotEnMet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriodeTotEnMet.Location = New System.Drawing.Point(288, 53)
        Me.lblPeriodeTotEnMet.Name = "lblPeriodeTotEnMet"
        Me.lblPeriodeTotEnMet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPeriodeTotEnMet.Size = New System.Drawing.Size(72, 13)
        Me.lblPeriodeTotEnMet.TabIndex = 15
        Me.lblPeriodeTotEnMet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(216, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Periode t/m:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ustTxtBevestiging
        '
        Me.ustTxtBevestiging.Location = New System.Drawing.Point(360, 80)
        Me.ustTxtBevestiging.Name = "ustTxtBevestiging"
        Me.ustTxtBevestiging.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ustTxtBevestiging.Size = New System.Drawing.Size(184, 20)
        Me.ustTxtBevestiging.TabIndex = 10
        Me.ustTxtBevestiging.Text = ""
        Me.ustTxtBevestiging.Visible = False
        '
        'lblBevestiging
        '
        Me.lblBevestiging.AutoSize = True
        Me.lblBevestiging.BackColor = System.Drawing.SystemColors.Control
        Me.lblBevestiging.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBevestiging.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBevestiging.Location = New System.Drawing.Point(288, 80)
        Me.lblBevestiging.Name = "lblBevestiging"
        Me.lblBevestiging.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBevestiging.Size = New System.Drawing.Size(66, 16)
        Me.lblBevestiging.TabIndex = 9
        Me.lblBevestiging.Text = "Beve&stiging:"
        Me.lblBevestiging.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblBevestiging.Visible = False
        '
        'usrTxtWachtwoord
        '
        Me.usrTxtWachtwoord.Location = New System.Drawing.Point(88, 80)
        Me.usrTxtWachtwoord.Name = "usrTxtWachtwoord"
        Me.usrTxtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.usrTxtWachtwoord.Size = New System.Drawing.Size(184, 20)
        Me.usrTxtWachtwoord.TabIndex = 8
        Me.usrTxtWachtwoord.Text = ""
        '
        'usrDlgFolderPrdWrite
        '
        Me.usrDlgFolderPrdWrite.Location = New System.Drawing.Point(8, 106)
        Me.usrDlgFolderPrdWrite.Name = "usrDlgFolderPrdWrite"
        Me.usrDlgFolderPrdWrite.Size = New System.Drawing.Size(544, 30)
        Me.usrDlgFolderPrdWrite.TabIndex = 11
        '
        'usrLvwPrdTo
        '
        Me.usrLvwPrdTo.FullRowSelect = True
        Me.usrLvwPrdTo.GridLines = True
        Me.usrLvwPrdTo.HideSelection = False
        Me.usrLvwPrdTo.Location = New System.Drawing.Point(9, 156)
        Me.usrLvwPrdTo.MultiSelect = False
        Me.usrLvwPrdTo.Name = "usrLvwPrdTo"
        Me.usrLvwPrdTo.Size = New System.Drawing.Size(549, 108)
        Me.usrLvwPrdTo.TabIndex = 13
        Me.usrLvwPrdTo.View = System.Windows.Forms.View.Details
        '
        'usrBtnPrdWrite1Verversen
        '
        Me.usrBtnPrdWrite1Verversen.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite1Verversen.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite1Verversen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite1Verversen.Location = New System.Drawing.Point(453, 271)
        Me.usrBtnPrdWrite1Verversen.Name = "usrBtnPrdWrite1Verversen"
        Me.usrBtnPrdWrite1Verversen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite1Verversen.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite1Verversen.TabIndex = 18
        Me.usrBtnPrdWrite1Verversen.Text = "V&erversen"
        '
        'usrBtnPrdWrite1Sluiten
        '
        Me.usrBtnPrdWrite1Sluiten.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite1Sluiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite1Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite1Sluiten.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnPrdWrite1Sluiten.Name = "usrBtnPrdWrite1Sluiten"
        Me.usrBtnPrdWrite1Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite1Sluiten.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite1Sluiten.TabIndex = 20
        Me.usrBtnPrdWrite1Sluiten.Text = "Ann&uleren"
        '
        'usrBtnPrdWrite1ToWrite2
        '
        Me.usrBtnPrdWrite1ToWrite2.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdWrite1ToWrite2.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdWrite1ToWrite2.Enabled = False
        Me.usrBtnPrdWrite1ToWrite2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdWrite1ToWrite2.Location = New System.Drawing.Point(342, 303)
        Me.usrBtnPrdWrite1ToWrite2.Name = "usrBtnPrdWrite1ToWrite2"
        Me.usrBtnPrdWrite1ToWrite2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdWrite1ToWrite2.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdWrite1ToWrite2.TabIndex = 19
        Me.usrBtnPrdWrite1ToWrite2.Text = "V&oltooien"
        '
        'lblDatumExport
        '
        Me.lblDatumExport.BackColor = System.Drawing.SystemColors.Control
        Me.lblDatumExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDatumExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatumExport.Location = New System.Drawing.Point(88, 53)
        Me.lblDatumExport.Name = "lblDatumExport"
        Me.lblDatumExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDatumExport.Size = New System.Drawing.Size(72, 13)
        Me.lblDatumExport.TabIndex = 4
        Me.lblDatumExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrdFileExtName
        '
        Me.lblPrdFileExtName.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrdFileExtName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrdFileExtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrdFileExtName.Location = New System.Drawing.Point(88, 28)
        Me.lblPrdFileExtName.Name = "lblPrdFileExtName"
        Me.lblPrdFileExtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrdFileExtName.Size = New System.Drawing.Size(461, 13)
        Me.lblPrdFileExtName.TabIndex = 2
        Me.lblPrdFileExtName.UseMnemonic = False
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.BackColor = System.Drawing.SystemColors.Control
        Me.lblDatum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatum.Location = New System.Drawing.Point(35, 53)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDatum.Size = New System.Drawing.Size(41, 16)
        Me.lblDatum.TabIndex = 3
        Me.lblDatum.Text = "Datum:"
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.AutoSize = True
        Me.lblWachtwoord.BackColor = System.Drawing.SystemColors.Control
        Me.lblWachtwoord.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWachtwoord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWachtwoord.Location = New System.Drawing.Point(8, 80)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWachtwoord.Size = New System.Drawing.Size(70, 16)
        Me.lblWachtwoord.TabIndex = 7
        Me.lblWachtwoord.Text = "&Wachtwoord:"
        Me.lblWachtwoord.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblExport
        '
        Me.lblExport.AutoSize = True
        Me.lblExport.BackColor = System.Drawing.SystemColors.Control
        Me.lblExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblExport.Location = New System.Drawing.Point(32, 28)
        Me.lblExport.Name = "lblExport"
        Me.lblExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExport.Size = New System.Drawing.Size(40, 16)
        Me.lblExport.TabIndex = 1
        Me.lblExport.Text = "Export:"
        Me.lblExport.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(367, 16)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Al aanwezige geexporteerde periode(s) in de geselecteerde export map:"
        '
        'usrPrdWrite1
        '
        Me.Controls.Add(Me.grpPrdWrite1)
        Me.Name = "usrPrdWrite1"
        Me.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdWrite1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents usrBtnPrdWrite1Verversen As usrBtn
    Public WithEvents usrBtnPrdWrite1Sluiten As usrBtn
    Public WithEvents usrBtnPrdWrite1ToWrite2 As usrBtn
    Public WithEvents lblDatumExport As System.Windows.Forms.Label
    Friend WithEvents usrLvwPrdTo As usrLvwFile
    Friend WithEvents usrDlgFolderPrdWrite As usrDlgFolder
    Public WithEvents lblPrdFileExtName As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents usrTxtWachtwoord As usrTxt
    Public WithEvents lblWachtwoord As System.Windows.Forms.Label
    Public WithEvents lblDatum As System.Windows.Forms.Label
    Public WithEvents lblExport As System.Windows.Forms.Label
    Public WithEvents lblBevestiging As System.Windows.Forms.Label
    Friend WithEvents ustTxtBevestiging As usrTxt
    Public WithEvents grpPrdWrite1 As System.Windows.Forms.GroupBox
    Public WithEvents lblPeriodeNummer As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblPeriodeTotEnMet As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label

End Class
