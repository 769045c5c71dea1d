Partial Class frmCtrWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected WithEvents btnVolgende As Infragistics.Win.Misc.UltraButton
    Protected WithEvents btnVoltooien As Infragistics.Win.Misc.UltraButton
    Protected WithEvents btnAnnuleren As Infragistics.Win.Misc.UltraButton
    Protected WithEvents btnVorige As Infragistics.Win.Misc.UltraButton
    Protected WithEvents grpButtons As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents fmeKop As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents picKopLinks As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picKopRechts As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents picKopCentraal As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblKopTitel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblKopTekst As Infragistics.Win.Misc.UltraLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance55 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance56 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance57 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCtrWizard))
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.grpButtons = New Infragistics.Win.Misc.UltraGroupBox
        Me.btnVoltooien = New Infragistics.Win.Misc.UltraButton
        Me.btnAnnuleren = New Infragistics.Win.Misc.UltraButton
        Me.btnVorige = New Infragistics.Win.Misc.UltraButton
        Me.btnVolgende = New Infragistics.Win.Misc.UltraButton
        Me.fmeKop = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblKopTekst = New Infragistics.Win.Misc.UltraLabel
        Me.lblKopTitel = New Infragistics.Win.Misc.UltraLabel
        Me.picKopCentraal = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.picKopRechts = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.picKopLinks = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpButtons.SuspendLayout()
        CType(Me.fmeKop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeKop.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.btnVoltooien)
        Me.grpButtons.Controls.Add(Me.btnAnnuleren)
        Me.grpButtons.Controls.Add(Me.btnVorige)
        Me.grpButtons.Controls.Add(Me.btnVolgende)
        Me.grpButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpButtons.Location = New System.Drawing.Point(0, 314)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(480, 56)
        Me.grpButtons.SupportThemes = False
        Me.grpButtons.TabIndex = 101
        Me.grpButtons.ViewStyle = Infragistics.Win.Misc.GroupBoxViewStyle.Office2007
        '
        'btnVoltooien
        '
        Me.btnVoltooien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVoltooien.Location = New System.Drawing.Point(304, 21)
        Me.btnVoltooien.Name = "btnVoltooien"
        Me.btnVoltooien.TabIndex = 2
        Me.btnVoltooien.Text = "Vo&ltooien"
        '
        'btnAnnuleren
        '
        Me.btnAnnuleren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnuleren.Location = New System.Drawing.Point(393, 21)
        Me.btnAnnuleren.Name = "btnAnnuleren"
        Me.btnAnnuleren.TabIndex = 3
        Me.btnAnnuleren.Text = "&Annuleren"
        '
        'btnVorige
        '
        Me.btnVorige.AccessibleDescription = ""
        Me.btnVorige.AccessibleName = ""
        Me.btnVorige.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorige.Location = New System.Drawing.Point(144, 21)
        Me.btnVorige.Name = "btnVorige"
        Me.btnVorige.TabIndex = 0
        Me.btnVorige.Text = "< &Vorige"
        '
        'btnVolgende
        '
        Me.btnVolgende.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVolgende.Location = New System.Drawing.Point(220, 21)
        Me.btnVolgende.Name = "btnVolgende"
        Me.btnVolgende.TabIndex = 1
        Me.btnVolgende.Text = "V&olgende >"
        '
        'fmeKop
        '
        Me.fmeKop.BorderStyle = Infragistics.Win.Misc.GroupBoxBorderStyle.RoundedSolid
        Me.fmeKop.Controls.Add(Me.lblKopTekst)
        Me.fmeKop.Controls.Add(Me.lblKopTitel)
        Me.fmeKop.Controls.Add(Me.picKopCentraal)
        Me.fmeKop.Controls.Add(Me.picKopRechts)
        Me.fmeKop.Controls.Add(Me.picKopLinks)
        Me.fmeKop.Dock = System.Windows.Forms.DockStyle.Top
        Me.fmeKop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fmeKop.Location = New System.Drawing.Point(0, 0)
        Me.fmeKop.Name = "fmeKop"
        Me.fmeKop.Size = New System.Drawing.Size(480, 58)
        Me.fmeKop.SupportThemes = False
        Me.fmeKop.TabIndex = 100
        '
        'lblKopTekst
        '
        Me.lblKopTekst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance55.BackColor = System.Drawing.Color.White
        Appearance55.ForeColor = System.Drawing.Color.Black
        Me.lblKopTekst.Appearance = Appearance55
        Me.lblKopTekst.BackColor = System.Drawing.Color.Transparent
        Me.lblKopTekst.Location = New System.Drawing.Point(30, 24)
        Me.lblKopTekst.Name = "lblKopTekst"
        Me.lblKopTekst.Size = New System.Drawing.Size(358, 32)
        Me.lblKopTekst.TabIndex = 34
        Me.lblKopTekst.Text = "Instellen via prpKopTekstSet"
        '
        'lblKopTitel
        '
        Me.lblKopTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance56.BackColor = System.Drawing.Color.White
        Appearance56.ForeColor = System.Drawing.Color.Black
        Me.lblKopTitel.Appearance = Appearance56
        Me.lblKopTitel.BackColor = System.Drawing.Color.White
        Me.lblKopTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKopTitel.Location = New System.Drawing.Point(20, 4)
        Me.lblKopTitel.Name = "lblKopTitel"
        Me.lblKopTitel.Size = New System.Drawing.Size(368, 23)
        Me.lblKopTitel.TabIndex = 33
        Me.lblKopTitel.Text = "Instellen via prpKopTitelSet"
        '
        'picKopCentraal
        '
        Me.picKopCentraal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picKopCentraal.BackColor = System.Drawing.Color.White
        Me.picKopCentraal.BorderShadowColor = System.Drawing.Color.Empty
        Me.picKopCentraal.Location = New System.Drawing.Point(53, 0)
        Me.picKopCentraal.Name = "picKopCentraal"
        Me.picKopCentraal.Size = New System.Drawing.Size(355, 58)
        Me.picKopCentraal.TabIndex = 32
        '
        'picKopRechts
        '
        Me.picKopRechts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance57.BackColor = System.Drawing.Color.White
        Me.picKopRechts.Appearance = Appearance57
        Me.picKopRechts.BackColor = System.Drawing.Color.White
        Me.picKopRechts.BorderShadowColor = System.Drawing.Color.Empty
        Me.picKopRechts.DefaultImage = CType(clsMtdConstants.prpFendavelIcon.ToBitmap, System.Drawing.Image)
        Me.picKopRechts.Location = New System.Drawing.Point(408, 0)
        Me.picKopRechts.Name = "picKopRechts"
        Me.picKopRechts.Size = New System.Drawing.Size(72, 58)
        Me.picKopRechts.TabIndex = 31
        '
        'picKopLinks
        '
        Appearance59.BackColor = System.Drawing.Color.White
        Me.picKopLinks.Appearance = Appearance59
        Me.picKopLinks.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.picKopLinks.BorderShadowColor = System.Drawing.Color.Empty
        Me.picKopLinks.Location = New System.Drawing.Point(0, 0)
        Me.picKopLinks.Name = "picKopLinks"
        Me.picKopLinks.Size = New System.Drawing.Size(54, 58)
        Me.picKopLinks.TabIndex = 0
        '
        'frmCtrWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(480, 370)
        Me.Controls.Add(Me.fmeKop)
        Me.Controls.Add(Me.grpButtons)
        Me.Icon = CType(clsMtdConstants.prpFendavelIcon, System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(488, 404)
        Me.Name = "frmCtrWizard"
        Me.Text = "FendaVelWizard"
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpButtons.ResumeLayout(False)
        CType(Me.fmeKop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeKop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
