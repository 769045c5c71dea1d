Partial Class usrPrdRead1
#Region "Windows Form Designer generated code "
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.grpPrdRead1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDatumExport = New System.Windows.Forms.Label
        Me.lblPeriodeNummer = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPeriodeTotEnMet = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.usrLblFoutmelding = New usrLbl
        Me.usrTxtWachtwoord = New usrTxt
        Me.lblWachtwoord = New System.Windows.Forms.Label
        Me.usrDlgFolderPrdRead = New usrDlgFolder
        Me.usrLvwPrdFrom = New usrLvwFile
        Me.usrBtnPrdRead1Verversen = New usrBtn
        Me.usrBtnPrdRead1ToRead2Of3 = New usrBtn
        Me.usrBtnPrdRead1Sluiten = New usrBtn
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpPrdRead1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPrdRead1
        '
        Me.grpPrdRead1.BackColor = System.Drawing.SystemColors.Control
        Me.grpPrdRead1.Controls.Add(Me.Label3)
        Me.grpPrdRead1.Controls.Add(Me.lblDatumExport)
        Me.grpPrdRead1.Controls.Add(Me.lblPeriodeNummer)
        Me.grpPrdRead1.Controls.Add(Me.Label4)
        Me.grpPrdRead1.Controls.Add(Me.lblPeriodeTotEnMet)
        Me.grpPrdRead1.Controls.Add(Me.Label2)
        Me.grpPrdRead1.Controls.Add(Me.usrLblFoutmelding)
        Me.grpPrdRead1.Controls.Add(Me.usrTxtWachtwoord)
        Me.grpPrdRead1.Controls.Add(Me.lblWachtwoord)
        Me.grpPrdRead1.Controls.Add(Me.usrDlgFolderPrdRead)
        Me.grpPrdRead1.Controls.Add(Me.usrLvwPrdFrom)
        Me.grpPrdRead1.Controls.Add(Me.usrBtnPrdRead1Verversen)
        Me.grpPrdRead1.Controls.Add(Me.usrBtnPrdRead1ToRead2Of3)
        Me.grpPrdRead1.Controls.Add(Me.usrBtnPrdRead1Sluiten)
        Me.grpPrdRead1.Controls.Add(Me.Label1)
        Me.grpPrdRead1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPrdRead1.Location = New System.Drawing.Point(0, 0)
        Me.grpPrdRead1.Name = "grpPrdRead1"
        Me.grpPrdRead1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpPrdRead1.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdRead1.TabIndex = 0
        Me.grpPrdRead1.TabStop = False
        Me.grpPrdRead1.Text = "Klantperiode selecteren, eventueel wachtwoord invoeren"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(232, 265)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(75, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Export datum:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDatumExport
        '
        Me.lblDatumExport.BackColor = System.Drawing.SystemColors.Control
        Me.lblDatumExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDatumExport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDatumExport.Location = New System.Drawing.Point(328, 264)
        Me.lblDatumExport.Name = "lblDatumExport"
        Me.lblDatumExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDatumExport.Size = New System.Drawing.Size(72, 15)
        Me.lblDatumExport.TabIndex = 14
        Me.lblDatumExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPeriodeNummer
        '
        Me.lblPeriodeNummer.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodeNummer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeriodeNummer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriodeNummer.Location = New System.Drawing.Point(88, 285)
        Me.lblPeriodeNummer.Name = "lblPeriodeNummer"
        Me.lblPeriodeNummer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPeriodeNummer.Size = New System.Drawing.Size(128, 13)
        Me.lblPeriodeNummer.TabIndex = 9
        Me.lblPeriodeNummer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(20, 285)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Periode nr:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPeriodeTotEnMet
        '
        Me.lblPeriodeTotEnMet.BackColor = System.Drawing.SystemColors.Control
        Me.lblPeriodeTotEnMet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPeriodeTotEnMet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPeriodeTotEnMet.Location = New System.Drawing.Point(88, 263)
        Me.lblPeriodeTotEnMet.Name = "lblPeriodeTotEnMet"
        Me.lblPeriodeTotEnMet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPeriodeTotEnMet.Size = New System.Drawing.Size(72, 16)
        Me.lblPeriodeTotEnMet.TabIndex = 7
        Me.lblPeriodeTotEnMet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Periode t/m:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'usrLblFoutmelding
        '
        Me.usrLblFoutmelding.Location = New System.Drawing.Point(8, 303)
        Me.usrLblFoutmelding.Name = "usrLblFoutmelding"
        Me.usrLblFoutmelding.prpHelpContextID = 0
        Me.usrLblFoutmelding.Size = New System.Drawing.Size(328, 25)
        Me.usrLblFoutmelding.TabIndex = 10
        Me.usrLblFoutmelding.Text = "Foutief of geen wachtwoord ingevuld"
        Me.usrLblFoutmelding.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'usrTxtWachtwoord
        '
        Me.usrTxtWachtwoord.Location = New System.Drawing.Point(96, 48)
        Me.usrTxtWachtwoord.Name = "usrTxtWachtwoord"
        Me.usrTxtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.usrTxtWachtwoord.prpHelpContextID = 0
        Me.usrTxtWachtwoord.Size = New System.Drawing.Size(184, 20)
        Me.usrTxtWachtwoord.TabIndex = 3
        Me.usrTxtWachtwoord.Text = ""
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.AutoSize = True
        Me.lblWachtwoord.BackColor = System.Drawing.SystemColors.Control
        Me.lblWachtwoord.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWachtwoord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWachtwoord.Location = New System.Drawing.Point(16, 48)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWachtwoord.Size = New System.Drawing.Size(70, 16)
        Me.lblWachtwoord.TabIndex = 2
        Me.lblWachtwoord.Text = "&Wachtwoord:"
        Me.lblWachtwoord.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'usrDlgFolderPrdRead
        '
        Me.usrDlgFolderPrdRead.Location = New System.Drawing.Point(16, 17)
        Me.usrDlgFolderPrdRead.Name = "usrDlgFolderPrdRead"
        Me.usrDlgFolderPrdRead.Size = New System.Drawing.Size(536, 30)
        Me.usrDlgFolderPrdRead.TabIndex = 1
        '
        'usrLvwPrdFrom
        '
        Me.usrLvwPrdFrom.FullRowSelect = True
        Me.usrLvwPrdFrom.GridLines = True
        Me.usrLvwPrdFrom.HideSelection = False
        Me.usrLvwPrdFrom.Location = New System.Drawing.Point(9, 96)
        Me.usrLvwPrdFrom.MultiSelect = False
        Me.usrLvwPrdFrom.Name = "usrLvwPrdFrom"
        Me.usrLvwPrdFrom.prpHelpContextID = 0
        Me.usrLvwPrdFrom.Size = New System.Drawing.Size(549, 160)
        Me.usrLvwPrdFrom.TabIndex = 5
        Me.usrLvwPrdFrom.View = System.Windows.Forms.View.Details
        '
        'usrBtnPrdRead1Verversen
        '
        Me.usrBtnPrdRead1Verversen.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead1Verversen.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead1Verversen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead1Verversen.Location = New System.Drawing.Point(453, 271)
        Me.usrBtnPrdRead1Verversen.Name = "usrBtnPrdRead1Verversen"
        Me.usrBtnPrdRead1Verversen.prpHelpContextID = 0
        Me.usrBtnPrdRead1Verversen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead1Verversen.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead1Verversen.TabIndex = 11
        Me.usrBtnPrdRead1Verversen.Text = "V&erversen"
        '
        'usrBtnPrdRead1ToRead2Of3
        '
        Me.usrBtnPrdRead1ToRead2Of3.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead1ToRead2Of3.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead1ToRead2Of3.Enabled = False
        Me.usrBtnPrdRead1ToRead2Of3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead1ToRead2Of3.Location = New System.Drawing.Point(342, 303)
        Me.usrBtnPrdRead1ToRead2Of3.Name = "usrBtnPrdRead1ToRead2Of3"
        Me.usrBtnPrdRead1ToRead2Of3.prpHelpContextID = 0
        Me.usrBtnPrdRead1ToRead2Of3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead1ToRead2Of3.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead1ToRead2Of3.TabIndex = 12
        Me.usrBtnPrdRead1ToRead2Of3.Text = "V&olgende"
        '
        'usrBtnPrdRead1Sluiten
        '
        Me.usrBtnPrdRead1Sluiten.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead1Sluiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead1Sluiten.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.usrBtnPrdRead1Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead1Sluiten.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnPrdRead1Sluiten.Name = "usrBtnPrdRead1Sluiten"
        Me.usrBtnPrdRead1Sluiten.prpHelpContextID = 0
        Me.usrBtnPrdRead1Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead1Sluiten.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead1Sluiten.TabIndex = 13
        Me.usrBtnPrdRead1Sluiten.Text = "Ann&uleren"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(186, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Periode(s) in de geselecteerde map:"
        '
        'usrPrdRead1
        '
        Me.Controls.Add(Me.grpPrdRead1)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.Name = "usrPrdRead1"
        Me.Size = New System.Drawing.Size(565, 337)
        Me.grpPrdRead1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents grpPrdRead1 As System.Windows.Forms.GroupBox
    Public WithEvents usrBtnPrdRead1Verversen As usrBtn
    Public WithEvents usrBtnPrdRead1Sluiten As usrBtn
    Friend WithEvents usrLvwPrdFrom As usrLvwFile
    Friend WithEvents usrDlgFolderPrdRead As usrDlgFolder
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents usrTxtWachtwoord As usrTxt
    Friend WithEvents usrLblFoutmelding As usrLbl
    Public WithEvents lblWachtwoord As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblPeriodeTotEnMet As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblPeriodeNummer As System.Windows.Forms.Label
    Public WithEvents lblDatumExport As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents usrBtnPrdRead1ToRead2Of3 As usrBtn
#End Region
End Class
