<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdResultaat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblResultaatTitle As Infragistics.Win.Misc.UltraLabel

    Friend WithEvents lblResultaatTekst As Infragistics.Win.Misc.UltraLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblResultaatTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResultaatTekst = New Infragistics.Win.Misc.UltraLabel()
        Me.SuspendLayout()
        '
        'lblResultaatTitle
        '
        Me.lblResultaatTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultaatTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResultaatTitle.Location = New System.Drawing.Point(32, 40)
        Me.lblResultaatTitle.Name = "lblResultaatTitle"
        Me.lblResultaatTitle.Size = New System.Drawing.Size(400, 23)
        Me.lblResultaatTitle.TabIndex = 2
        Me.lblResultaatTitle.Text = "in Code gevuld"
        '
        'lblResultaatTekst
        '
        Me.lblResultaatTekst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblResultaatTekst.Location = New System.Drawing.Point(32, 80)
        Me.lblResultaatTekst.Name = "lblResultaatTekst"
        Me.lblResultaatTekst.Size = New System.Drawing.Size(400, 56)
        Me.lblResultaatTekst.TabIndex = 3
        Me.lblResultaatTekst.Text = "In de code gevuld"
        '
        'usrPrdResultaat
        '
        Me.Controls.Add(Me.lblResultaatTitle)
        Me.Controls.Add(Me.lblResultaatTekst)
        Me.Name = "usrPrdResultaat"
        Me.Size = New System.Drawing.Size(464, 176)
        Me.ResumeLayout(False)

    End Sub
End Class
