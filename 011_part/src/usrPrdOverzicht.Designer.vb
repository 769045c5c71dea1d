<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdOverzicht
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblWaarde1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWaarde2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWaarde3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWaarde0 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOmschrijving3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOmschrijving1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOmschrijving0 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInstellingenKeuze As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblOmschrijving2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents chkWaarschuwingGelezen As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents btnExplorer As Infragistics.Win.Misc.UltraButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWaarde1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblWaarde2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblWaarde3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblWaarde0 = New Infragistics.Win.Misc.UltraLabel
        Me.lblOmschrijving3 = New Infragistics.Win.Misc.UltraLabel
        Me.lblOmschrijving1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblOmschrijving0 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInstellingenKeuze = New Infragistics.Win.Misc.UltraLabel
        Me.lblOmschrijving2 = New Infragistics.Win.Misc.UltraLabel
        Me.btnExplorer = New Infragistics.Win.Misc.UltraButton
        Me.chkWaarschuwingGelezen = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.SuspendLayout()
        '
        'lblWaarde1
        '
        Me.lblWaarde1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWaarde1.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblWaarde1.Location = New System.Drawing.Point(160, 96)
        Me.lblWaarde1.Name = "lblWaarde1"
        Me.lblWaarde1.Size = New System.Drawing.Size(384, 28)
        Me.lblWaarde1.TabIndex = 16
        Me.lblWaarde1.Text = "..."
        '
        'lblWaarde2
        '
        Me.lblWaarde2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWaarde2.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblWaarde2.Location = New System.Drawing.Point(160, 128)
        Me.lblWaarde2.Name = "lblWaarde2"
        Me.lblWaarde2.Size = New System.Drawing.Size(384, 28)
        Me.lblWaarde2.TabIndex = 18
        Me.lblWaarde2.Text = "..."
        '
        'lblWaarde3
        '
        Me.lblWaarde3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWaarde3.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblWaarde3.Location = New System.Drawing.Point(160, 160)
        Me.lblWaarde3.Name = "lblWaarde3"
        Me.lblWaarde3.Size = New System.Drawing.Size(384, 28)
        Me.lblWaarde3.TabIndex = 20
        Me.lblWaarde3.Text = "..."
        '
        'lblWaarde0
        '
        Me.lblWaarde0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWaarde0.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblWaarde0.Location = New System.Drawing.Point(160, 64)
        Me.lblWaarde0.Name = "lblWaarde0"
        Me.lblWaarde0.Size = New System.Drawing.Size(384, 28)
        Me.lblWaarde0.TabIndex = 14
        Me.lblWaarde0.Text = "..."
        '
        'lblOmschrijving3
        '
        Me.lblOmschrijving3.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblOmschrijving3.Location = New System.Drawing.Point(40, 160)
        Me.lblOmschrijving3.Name = "lblOmschrijving3"
        Me.lblOmschrijving3.Size = New System.Drawing.Size(110, 23)
        Me.lblOmschrijving3.TabIndex = 19
        Me.lblOmschrijving3.Text = "in de code gevuld:"
        '
        'lblOmschrijving1
        '
        Me.lblOmschrijving1.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblOmschrijving1.Location = New System.Drawing.Point(40, 96)
        Me.lblOmschrijving1.Name = "lblOmschrijving1"
        Me.lblOmschrijving1.Size = New System.Drawing.Size(110, 23)
        Me.lblOmschrijving1.TabIndex = 15
        Me.lblOmschrijving1.Text = "in de code gevuld:"
        '
        'lblOmschrijving0
        '
        Me.lblOmschrijving0.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblOmschrijving0.Location = New System.Drawing.Point(40, 64)
        Me.lblOmschrijving0.Name = "lblOmschrijving0"
        Me.lblOmschrijving0.Size = New System.Drawing.Size(110, 23)
        Me.lblOmschrijving0.TabIndex = 13
        Me.lblOmschrijving0.Text = "in de code gevuld:"
        '
        'lblInstellingenKeuze
        '
        Me.lblInstellingenKeuze.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInstellingenKeuze.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblInstellingenKeuze.Location = New System.Drawing.Point(40, 32)
        Me.lblInstellingenKeuze.Name = "lblInstellingenKeuze"
        Me.lblInstellingenKeuze.Size = New System.Drawing.Size(504, 23)
        Me.lblInstellingenKeuze.TabIndex = 12
        Me.lblInstellingenKeuze.Text = "U heeft de volgende instellingen gekozen:"
        '
        'lblOmschrijving2
        '
        Me.lblOmschrijving2.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblOmschrijving2.Location = New System.Drawing.Point(40, 128)
        Me.lblOmschrijving2.Name = "lblOmschrijving2"
        Me.lblOmschrijving2.Size = New System.Drawing.Size(110, 23)
        Me.lblOmschrijving2.TabIndex = 17
        Me.lblOmschrijving2.Text = "in de code gevuld:"
        '
        'btnExplorer
        '
        Me.btnExplorer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExplorer.Location = New System.Drawing.Point(512, 152)
        Me.btnExplorer.Name = "btnExplorer"
        Me.btnExplorer.Size = New System.Drawing.Size(75, 23)
        Me.btnExplorer.TabIndex = 22
        Me.btnExplorer.Text = "&Bladeren"
        Me.btnExplorer.Visible = False
        '
        'chkWaarschuwingGelezen
        '
        Me.chkWaarschuwingGelezen.Location = New System.Drawing.Point(40, 201)
        Me.chkWaarschuwingGelezen.Name = "chkWaarschuwingGelezen"
        Me.chkWaarschuwingGelezen.Size = New System.Drawing.Size(215, 20)
        Me.chkWaarschuwingGelezen.TabIndex = 23
        Me.chkWaarschuwingGelezen.Text = "Ik heb de waarschuwing gelezen."
        '
        'usrPrdOverzicht
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.chkWaarschuwingGelezen)
        Me.Controls.Add(Me.btnExplorer)
        Me.Controls.Add(Me.lblWaarde1)
        Me.Controls.Add(Me.lblWaarde2)
        Me.Controls.Add(Me.lblWaarde3)
        Me.Controls.Add(Me.lblWaarde0)
        Me.Controls.Add(Me.lblOmschrijving3)
        Me.Controls.Add(Me.lblOmschrijving1)
        Me.Controls.Add(Me.lblOmschrijving0)
        Me.Controls.Add(Me.lblInstellingenKeuze)
        Me.Controls.Add(Me.lblOmschrijving2)
        Me.Name = "usrPrdOverzicht"
        Me.Size = New System.Drawing.Size(600, 224)
        Me.ResumeLayout(False)

    End Sub


End Class
