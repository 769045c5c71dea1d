<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdWrite3
	Inherits System.Windows.Forms.UserControl

#Region "Windows Form Designer generated code "
	'UserControl overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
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
		Me.grpPrdWrite3 = New System.Windows.Forms.GroupBox
		Me.usrBtnPrdWrite3Verversen = New usrBtn
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.usrLvwPrdDel = New usrLvwFile
		Me.usrPrdAllePrdSelecteren = New usrBtn
		Me.usrBtnPrdGeenPrdSelecteren = New usrBtn
		Me.usrBtnPrdWrite3ToWrite4 = New usrBtn
		Me.usrBtnPrdWrite3ToWrite1 = New usrBtn
		Me.usrBtnPrdWrite3Sluiten = New usrBtn
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblPrdSpaceAvailable = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblPrdSpaceRequired = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.grpPrdWrite3.SuspendLayout()
		Me.SuspendLayout()
		'
		'grpPrdWrite3
		'
		Me.grpPrdWrite3.BackColor = System.Drawing.SystemColors.Control
		Me.grpPrdWrite3.Controls.AddRange(New System.Windows.Forms.Control() {Me.usrBtnPrdWrite3Verversen, Me.Label5, Me.Label3, Me.usrLvwPrdDel, Me.usrPrdAllePrdSelecteren, Me.usrBtnPrdGeenPrdSelecteren, Me.usrBtnPrdWrite3ToWrite4, Me.usrBtnPrdWrite3ToWrite1, Me.usrBtnPrdWrite3Sluiten, Me.Label4, Me.lblPrdSpaceAvailable, Me.Label2, Me.lblPrdSpaceRequired, Me.Label1})
		Me.grpPrdWrite3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpPrdWrite3.Name = "grpPrdWrite3"
		Me.grpPrdWrite3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpPrdWrite3.Size = New System.Drawing.Size(565, 337)
		Me.grpPrdWrite3.TabIndex = 0
		Me.grpPrdWrite3.TabStop = False
		Me.grpPrdWrite3.Text = "Te verwijderen periode export(s) selecteren"
		'
		'usrBtnPrdWrite3Verversen
		'
		Me.usrBtnPrdWrite3Verversen.BackColor = System.Drawing.SystemColors.Control
		Me.usrBtnPrdWrite3Verversen.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrBtnPrdWrite3Verversen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrBtnPrdWrite3Verversen.Location = New System.Drawing.Point(453, 271)
		Me.usrBtnPrdWrite3Verversen.Name = "usrBtnPrdWrite3Verversen"
		Me.usrBtnPrdWrite3Verversen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrBtnPrdWrite3Verversen.Size = New System.Drawing.Size(105, 24)
		Me.usrBtnPrdWrite3Verversen.TabIndex = 11
		Me.usrBtnPrdWrite3Verversen.Text = "V&erversen"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(408, 249)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(33, 13)
		Me.Label5.TabIndex = 8
		Me.Label5.Text = "Bytes"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(408, 229)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(33, 13)
		Me.Label3.TabIndex = 5
		Me.Label3.Text = "Bytes"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'usrLvwPrdDel
		'
		Me.usrLvwPrdDel.FullRowSelect = True
		Me.usrLvwPrdDel.GridLines = True
		Me.usrLvwPrdDel.HideSelection = False
		Me.usrLvwPrdDel.Location = New System.Drawing.Point(9, 48)
		Me.usrLvwPrdDel.Name = "usrLvwPrdDel"
		Me.usrLvwPrdDel.Size = New System.Drawing.Size(549, 168)
		Me.usrLvwPrdDel.TabIndex = 2
		Me.usrLvwPrdDel.View = System.Windows.Forms.View.Details
		'
		'usrPrdAllePrdSelecteren
		'
		Me.usrPrdAllePrdSelecteren.BackColor = System.Drawing.SystemColors.Control
		Me.usrPrdAllePrdSelecteren.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrPrdAllePrdSelecteren.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrPrdAllePrdSelecteren.Location = New System.Drawing.Point(231, 271)
		Me.usrPrdAllePrdSelecteren.Name = "usrPrdAllePrdSelecteren"
		Me.usrPrdAllePrdSelecteren.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrPrdAllePrdSelecteren.Size = New System.Drawing.Size(105, 24)
		Me.usrPrdAllePrdSelecteren.TabIndex = 9
		Me.usrPrdAllePrdSelecteren.Text = "&Alles selecteren"
		'
		'usrBtnPrdGeenPrdSelecteren
		'
		Me.usrBtnPrdGeenPrdSelecteren.BackColor = System.Drawing.SystemColors.Control
		Me.usrBtnPrdGeenPrdSelecteren.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrBtnPrdGeenPrdSelecteren.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrBtnPrdGeenPrdSelecteren.Location = New System.Drawing.Point(342, 271)
		Me.usrBtnPrdGeenPrdSelecteren.Name = "usrBtnPrdGeenPrdSelecteren"
		Me.usrBtnPrdGeenPrdSelecteren.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrBtnPrdGeenPrdSelecteren.Size = New System.Drawing.Size(105, 24)
		Me.usrBtnPrdGeenPrdSelecteren.TabIndex = 10
		Me.usrBtnPrdGeenPrdSelecteren.Text = "&Niets selecteren"
		'
		'usrBtnPrdWrite3ToWrite4
		'
		Me.usrBtnPrdWrite3ToWrite4.BackColor = System.Drawing.SystemColors.Control
		Me.usrBtnPrdWrite3ToWrite4.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrBtnPrdWrite3ToWrite4.Enabled = False
		Me.usrBtnPrdWrite3ToWrite4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrBtnPrdWrite3ToWrite4.Location = New System.Drawing.Point(342, 303)
		Me.usrBtnPrdWrite3ToWrite4.Name = "usrBtnPrdWrite3ToWrite4"
		Me.usrBtnPrdWrite3ToWrite4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrBtnPrdWrite3ToWrite4.Size = New System.Drawing.Size(105, 24)
		Me.usrBtnPrdWrite3ToWrite4.TabIndex = 13
		Me.usrBtnPrdWrite3ToWrite4.Text = "V&oltooien"
		'
		'usrBtnPrdWrite3ToWrite1
		'
		Me.usrBtnPrdWrite3ToWrite1.BackColor = System.Drawing.SystemColors.Control
		Me.usrBtnPrdWrite3ToWrite1.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrBtnPrdWrite3ToWrite1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrBtnPrdWrite3ToWrite1.Location = New System.Drawing.Point(9, 303)
		Me.usrBtnPrdWrite3ToWrite1.Name = "usrBtnPrdWrite3ToWrite1"
		Me.usrBtnPrdWrite3ToWrite1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrBtnPrdWrite3ToWrite1.Size = New System.Drawing.Size(105, 24)
		Me.usrBtnPrdWrite3ToWrite1.TabIndex = 12
		Me.usrBtnPrdWrite3ToWrite1.Text = "&Vorige"
		'
		'usrBtnPrdWrite3Sluiten
		'
		Me.usrBtnPrdWrite3Sluiten.BackColor = System.Drawing.SystemColors.Control
		Me.usrBtnPrdWrite3Sluiten.Cursor = System.Windows.Forms.Cursors.Default
		Me.usrBtnPrdWrite3Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
		Me.usrBtnPrdWrite3Sluiten.Location = New System.Drawing.Point(453, 303)
		Me.usrBtnPrdWrite3Sluiten.Name = "usrBtnPrdWrite3Sluiten"
		Me.usrBtnPrdWrite3Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.usrBtnPrdWrite3Sluiten.Size = New System.Drawing.Size(105, 24)
		Me.usrBtnPrdWrite3Sluiten.TabIndex = 14
		Me.usrBtnPrdWrite3Sluiten.Text = "Ann&uleren"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(12, 249)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(303, 13)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "Beschikbare ruimte na verwijderen geselecteerde export(s):"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPrdSpaceAvailable
		'
		Me.lblPrdSpaceAvailable.BackColor = System.Drawing.SystemColors.Control
		Me.lblPrdSpaceAvailable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrdSpaceAvailable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrdSpaceAvailable.Location = New System.Drawing.Point(316, 249)
		Me.lblPrdSpaceAvailable.Name = "lblPrdSpaceAvailable"
		Me.lblPrdSpaceAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrdSpaceAvailable.Size = New System.Drawing.Size(85, 13)
		Me.lblPrdSpaceAvailable.TabIndex = 7
		Me.lblPrdSpaceAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(46, 229)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(264, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Geschatte benodigde ruimte voor de nieuwe export:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblPrdSpaceRequired
		'
		Me.lblPrdSpaceRequired.BackColor = System.Drawing.SystemColors.Control
		Me.lblPrdSpaceRequired.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrdSpaceRequired.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrdSpaceRequired.Location = New System.Drawing.Point(316, 229)
		Me.lblPrdSpaceRequired.Name = "lblPrdSpaceRequired"
		Me.lblPrdSpaceRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrdSpaceRequired.Size = New System.Drawing.Size(85, 13)
		Me.lblPrdSpaceRequired.TabIndex = 4
		Me.lblPrdSpaceRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 28)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(375, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Te verwijderen periode export(s) uit de geselecteerde periode export map:"
		'
		'usrPrdWrite3
		'
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpPrdWrite3})
		Me.Name = "usrPrdWrite3"
		Me.Size = New System.Drawing.Size(565, 337)
		Me.grpPrdWrite3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents usrPrdAllePrdSelecteren As usrBtn
	Public WithEvents usrBtnPrdGeenPrdSelecteren As usrBtn
	Public WithEvents usrBtnPrdWrite3ToWrite4 As usrBtn
	Public WithEvents usrBtnPrdWrite3ToWrite1 As usrBtn
	Public WithEvents usrBtnPrdWrite3Sluiten As usrBtn
	Public WithEvents lblPrdSpaceAvailable As System.Windows.Forms.Label
	Public WithEvents lblPrdSpaceRequired As System.Windows.Forms.Label
	Friend WithEvents usrLvwPrdDel As usrLvwFile
	Public WithEvents usrBtnPrdWrite3Verversen As usrBtn
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents grpPrdWrite3 As System.Windows.Forms.GroupBox
#End Region
End Class
