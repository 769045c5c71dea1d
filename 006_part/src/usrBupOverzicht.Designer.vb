Option Explicit On 

Partial Class usrBupOverzicht
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblInstellingenKeuze As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInhoud As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInhoudSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBeschrijvingSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamBron As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamBronSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBeschrijving As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamLocatie As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamLocatieSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamDoelSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamDoel As Infragistics.Win.Misc.UltraLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInstellingenKeuze = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamBron = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamLocatie = New Infragistics.Win.Misc.UltraLabel
        Me.lblInhoud = New Infragistics.Win.Misc.UltraLabel
        Me.lblBeschrijving = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamBronSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblInhoudSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblBeschrijvingSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamLocatieSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamDoelSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamDoel = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'lblInstellingenKeuze
        '
        Me.lblInstellingenKeuze.Location = New System.Drawing.Point(32, 32)
        Me.lblInstellingenKeuze.Name = "lblInstellingenKeuze"
        Me.lblInstellingenKeuze.Size = New System.Drawing.Size(300, 23)
        Me.lblInstellingenKeuze.TabIndex = 2
        Me.lblInstellingenKeuze.Text = "U hebt de volgende instellingen gekozen:"
        '
        'lblNaamBron
        '
        Me.lblNaamBron.Location = New System.Drawing.Point(32, 64)
        Me.lblNaamBron.Name = "lblNaamBron"
        Me.lblNaamBron.Size = New System.Drawing.Size(120, 23)
        Me.lblNaamBron.TabIndex = 3
        Me.lblNaamBron.Text = "Administratienaam:"
        '
        'lblNaamLocatie
        '
        Me.lblNaamLocatie.Location = New System.Drawing.Point(32, 92)
        Me.lblNaamLocatie.Name = "lblNaamLocatie"
        Me.lblNaamLocatie.Size = New System.Drawing.Size(120, 23)
        Me.lblNaamLocatie.TabIndex = 5
        Me.lblNaamLocatie.Text = "Locatie:"
        '
        'lblInhoud
        '
        Me.lblInhoud.Location = New System.Drawing.Point(32, 180)
        Me.lblInhoud.Name = "lblInhoud"
        Me.lblInhoud.Size = New System.Drawing.Size(120, 23)
        Me.lblInhoud.TabIndex = 9
        Me.lblInhoud.Text = "Aantal administraties:"
        '
        'lblBeschrijving
        '
        Me.lblBeschrijving.Location = New System.Drawing.Point(32, 152)
        Me.lblBeschrijving.Name = "lblBeschrijving"
        Me.lblBeschrijving.Size = New System.Drawing.Size(120, 23)
        Me.lblBeschrijving.TabIndex = 7
        Me.lblBeschrijving.Text = "Beschrijving:"
        '
        'lblNaamBronSet
        '
        Me.lblNaamBronSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaamBronSet.Location = New System.Drawing.Point(164, 64)
        Me.lblNaamBronSet.Name = "lblNaamBronSet"
        Me.lblNaamBronSet.Size = New System.Drawing.Size(348, 28)
        Me.lblNaamBronSet.TabIndex = 4
        Me.lblNaamBronSet.Text = "..."
        '
        'lblInhoudSet
        '
        Me.lblInhoudSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInhoudSet.Location = New System.Drawing.Point(164, 180)
        Me.lblInhoudSet.Name = "lblInhoudSet"
        Me.lblInhoudSet.Size = New System.Drawing.Size(348, 24)
        Me.lblInhoudSet.TabIndex = 10
        Me.lblInhoudSet.Text = "..."
        '
        'lblBeschrijvingSet
        '
        Me.lblBeschrijvingSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBeschrijvingSet.Location = New System.Drawing.Point(164, 152)
        Me.lblBeschrijvingSet.Name = "lblBeschrijvingSet"
        Me.lblBeschrijvingSet.Size = New System.Drawing.Size(348, 28)
        Me.lblBeschrijvingSet.TabIndex = 8
        Me.lblBeschrijvingSet.Text = "..."
        '
        'lblNaamLocatieSet
        '
        Me.lblNaamLocatieSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaamLocatieSet.Location = New System.Drawing.Point(164, 92)
        Me.lblNaamLocatieSet.Name = "lblNaamLocatieSet"
        Me.lblNaamLocatieSet.Size = New System.Drawing.Size(348, 28)
        Me.lblNaamLocatieSet.TabIndex = 6
        Me.lblNaamLocatieSet.Text = "..."
        '
        'lblNaamDoelSet
        '
        Me.lblNaamDoelSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaamDoelSet.Location = New System.Drawing.Point(164, 120)
        Me.lblNaamDoelSet.Name = "lblNaamDoelSet"
        Me.lblNaamDoelSet.Size = New System.Drawing.Size(348, 28)
        Me.lblNaamDoelSet.TabIndex = 12
        Me.lblNaamDoelSet.Text = "..."
        '
        'lblNaamDoel
        '
        Me.lblNaamDoel.Location = New System.Drawing.Point(32, 120)
        Me.lblNaamDoel.Name = "lblNaamDoel"
        Me.lblNaamDoel.Size = New System.Drawing.Size(120, 23)
        Me.lblNaamDoel.TabIndex = 11
        Me.lblNaamDoel.Text = "Naam van de back-up:"
        '
        'usrBupOverzicht
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lblNaamDoelSet)
        Me.Controls.Add(Me.lblNaamDoel)
        Me.Controls.Add(Me.lblNaamLocatieSet)
        Me.Controls.Add(Me.lblBeschrijvingSet)
        Me.Controls.Add(Me.lblInhoudSet)
        Me.Controls.Add(Me.lblNaamBronSet)
        Me.Controls.Add(Me.lblInhoud)
        Me.Controls.Add(Me.lblNaamLocatie)
        Me.Controls.Add(Me.lblNaamBron)
        Me.Controls.Add(Me.lblInstellingenKeuze)
        Me.Controls.Add(Me.lblBeschrijving)
        Me.Name = "usrBupOverzicht"
        Me.Size = New System.Drawing.Size(548, 240)
        Me.ResumeLayout(False)

    End Sub

End Class
