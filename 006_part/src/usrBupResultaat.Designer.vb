Partial Class usrBupResultaat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblNaamDoelSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBeschrijvingSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInhoudSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamBronSet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInhoud As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamDoel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblNaamBron As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInstellingenKeuze As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblBeschrijving As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLocatieDoel As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResultaatTekst As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResultaatTitle As Infragistics.Win.Misc.UltraLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNaamDoelSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblBeschrijvingSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblInhoudSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamBronSet = New Infragistics.Win.Misc.UltraLabel
        Me.lblInhoud = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamDoel = New Infragistics.Win.Misc.UltraLabel
        Me.lblNaamBron = New Infragistics.Win.Misc.UltraLabel
        Me.lblInstellingenKeuze = New Infragistics.Win.Misc.UltraLabel
        Me.lblBeschrijving = New Infragistics.Win.Misc.UltraLabel
        Me.lblLocatieDoel = New Infragistics.Win.Misc.UltraLabel
        Me.lblResultaatTekst = New Infragistics.Win.Misc.UltraLabel
        Me.lblResultaatTitle = New Infragistics.Win.Misc.UltraLabel
        Me.btnExplorer = New Infragistics.Win.Misc.UltraButton
        Me.lblLocatieDoelSet = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'lblNaamDoelSet
        '
        Me.lblNaamDoelSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaamDoelSet.Location = New System.Drawing.Point(164, 124)
        Me.lblNaamDoelSet.Name = "lblNaamDoelSet"
        Me.lblNaamDoelSet.Size = New System.Drawing.Size(320, 28)
        Me.lblNaamDoelSet.TabIndex = 16
        Me.lblNaamDoelSet.Text = "..."
        '
        'lblBeschrijvingSet
        '
        Me.lblBeschrijvingSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBeschrijvingSet.Location = New System.Drawing.Point(164, 156)
        Me.lblBeschrijvingSet.Name = "lblBeschrijvingSet"
        Me.lblBeschrijvingSet.Size = New System.Drawing.Size(320, 28)
        Me.lblBeschrijvingSet.TabIndex = 18
        Me.lblBeschrijvingSet.Text = "..."
        '
        'lblInhoudSet
        '
        Me.lblInhoudSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInhoudSet.Location = New System.Drawing.Point(164, 184)
        Me.lblInhoudSet.Name = "lblInhoudSet"
        Me.lblInhoudSet.Size = New System.Drawing.Size(320, 24)
        Me.lblInhoudSet.TabIndex = 20
        Me.lblInhoudSet.Text = "..."
        '
        'lblNaamBronSet
        '
        Me.lblNaamBronSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNaamBronSet.Location = New System.Drawing.Point(164, 64)
        Me.lblNaamBronSet.Name = "lblNaamBronSet"
        Me.lblNaamBronSet.Size = New System.Drawing.Size(320, 28)
        Me.lblNaamBronSet.TabIndex = 14
        Me.lblNaamBronSet.Text = "..."
        '
        'lblInhoud
        '
        Me.lblInhoud.Location = New System.Drawing.Point(32, 184)
        Me.lblInhoud.Name = "lblInhoud"
        Me.lblInhoud.Size = New System.Drawing.Size(120, 23)
        Me.lblInhoud.TabIndex = 19
        Me.lblInhoud.Text = "Aantal administraties:"
        '
        'lblNaamDoel
        '
        Me.lblNaamDoel.Location = New System.Drawing.Point(32, 124)
        Me.lblNaamDoel.Name = "lblNaamDoel"
        Me.lblNaamDoel.Size = New System.Drawing.Size(120, 23)
        Me.lblNaamDoel.TabIndex = 15
        Me.lblNaamDoel.Text = "Naam van de back-up:"
        '
        'lblNaamBron
        '
        Me.lblNaamBron.Location = New System.Drawing.Point(32, 64)
        Me.lblNaamBron.Name = "lblNaamBron"
        Me.lblNaamBron.Size = New System.Drawing.Size(120, 23)
        Me.lblNaamBron.TabIndex = 13
        Me.lblNaamBron.Text = "Administratienaam:"
        '
        'lblInstellingenKeuze
        '
        Me.lblInstellingenKeuze.Location = New System.Drawing.Point(32, 32)
        Me.lblInstellingenKeuze.Name = "lblInstellingenKeuze"
        Me.lblInstellingenKeuze.Size = New System.Drawing.Size(188, 23)
        Me.lblInstellingenKeuze.TabIndex = 12
        Me.lblInstellingenKeuze.Text = "..."
        '
        'lblBeschrijving
        '
        Me.lblBeschrijving.Location = New System.Drawing.Point(32, 156)
        Me.lblBeschrijving.Name = "lblBeschrijving"
        Me.lblBeschrijving.Size = New System.Drawing.Size(120, 23)
        Me.lblBeschrijving.TabIndex = 17
        Me.lblBeschrijving.Text = "Beschrijving:"
        '
        'lblLocatieDoel
        '
        Me.lblLocatieDoel.Location = New System.Drawing.Point(32, 96)
        Me.lblLocatieDoel.Name = "lblLocatieDoel"
        Me.lblLocatieDoel.Size = New System.Drawing.Size(120, 23)
        Me.lblLocatieDoel.TabIndex = 23
        Me.lblLocatieDoel.Text = "Locatie:"
        '
        'lblResultaatTekst
        '
        Me.lblResultaatTekst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultaatTekst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultaatTekst.Location = New System.Drawing.Point(32, 64)
        Me.lblResultaatTekst.Name = "lblResultaatTekst"
        Me.lblResultaatTekst.Size = New System.Drawing.Size(556, 60)
        Me.lblResultaatTekst.TabIndex = 1
        Me.lblResultaatTekst.Text = "In de code gevuld"
        '
        'lblResultaatTitle
        '
        Me.lblResultaatTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultaatTitle.Location = New System.Drawing.Point(32, 32)
        Me.lblResultaatTitle.Name = "lblResultaatTitle"
        Me.lblResultaatTitle.Size = New System.Drawing.Size(556, 32)
        Me.lblResultaatTitle.TabIndex = 0
        Me.lblResultaatTitle.Text = "in Code gevuld"
        '
        'btnExplorer
        '
        Me.btnExplorer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExplorer.Location = New System.Drawing.Point(528, 92)
        Me.btnExplorer.Name = "btnExplorer"
        Me.btnExplorer.TabIndex = 24
        Me.btnExplorer.Text = "&Bladeren"
        '
        'lblLocatieDoelSet
        '
        Me.lblLocatieDoelSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLocatieDoelSet.Location = New System.Drawing.Point(164, 92)
        Me.lblLocatieDoelSet.Name = "lblLocatieDoelSet"
        Me.lblLocatieDoelSet.Size = New System.Drawing.Size(320, 28)
        Me.lblLocatieDoelSet.TabIndex = 25
        Me.lblLocatieDoelSet.Text = "..."
        '
        'usrBupResultaat
        '
        Me.Controls.Add(Me.lblLocatieDoelSet)
        Me.Controls.Add(Me.btnExplorer)
        Me.Controls.Add(Me.lblLocatieDoel)
        Me.Controls.Add(Me.lblNaamDoelSet)
        Me.Controls.Add(Me.lblBeschrijvingSet)
        Me.Controls.Add(Me.lblInhoudSet)
        Me.Controls.Add(Me.lblNaamBronSet)
        Me.Controls.Add(Me.lblInhoud)
        Me.Controls.Add(Me.lblNaamDoel)
        Me.Controls.Add(Me.lblNaamBron)
        Me.Controls.Add(Me.lblInstellingenKeuze)
        Me.Controls.Add(Me.lblBeschrijving)
        Me.Controls.Add(Me.lblResultaatTitle)
        Me.Controls.Add(Me.lblResultaatTekst)
        Me.Name = "usrBupResultaat"
        Me.Size = New System.Drawing.Size(620, 240)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnExplorer As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblLocatieDoelSet As Infragistics.Win.Misc.UltraLabel

End Class
