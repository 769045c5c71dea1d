<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrPrdExportVerwijderOude
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTeVerwijderenExports As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel5 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents UltraLabel6 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrdSpaceAvailable As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblPrdSpaceRequired As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents usrLvwPrdDel As usrLvwFile

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.usrLvwPrdDel = New usrLvwFile
        Me.lblTeVerwijderenExports = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblPrdSpaceAvailable = New Infragistics.Win.Misc.UltraLabel
        Me.lblPrdSpaceRequired = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.SuspendLayout()
        '
        'usrLvwPrdDel
        '
        Me.usrLvwPrdDel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrLvwPrdDel.CheckBoxes = True
        Me.usrLvwPrdDel.FullRowSelect = True
        Me.usrLvwPrdDel.GridLines = True
        Me.usrLvwPrdDel.HideSelection = False
        Me.usrLvwPrdDel.Location = New System.Drawing.Point(16, 48)
        Me.usrLvwPrdDel.Name = "usrLvwPrdDel"
        Me.usrLvwPrdDel.prpHelpContextID = 0
        Me.usrLvwPrdDel.Size = New System.Drawing.Size(536, 112)
        Me.usrLvwPrdDel.TabIndex = 0
        Me.usrLvwPrdDel.View = System.Windows.Forms.View.Details
        '
        'lblTeVerwijderenExports
        '
        Me.lblTeVerwijderenExports.Location = New System.Drawing.Point(16, 16)
        Me.lblTeVerwijderenExports.Name = "lblTeVerwijderenExports"
        Me.lblTeVerwijderenExports.Size = New System.Drawing.Size(560, 23)
        Me.lblTeVerwijderenExports.TabIndex = 1
        Me.lblTeVerwijderenExports.Text = "Te verwijderen periode export(s) uit de geselecteerde periode export map:"
        '
        'UltraLabel1
        '
        Me.UltraLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Location = New System.Drawing.Point(24, 176)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(304, 28)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Geschatte benodigde ruimte voor de nieuwe export:"
        '
        'UltraLabel2
        '
        Me.UltraLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance2.TextHAlign = Infragistics.Win.HAlign.Right
        Me.UltraLabel2.Appearance = Appearance2
        Me.UltraLabel2.Location = New System.Drawing.Point(24, 208)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(304, 28)
        Me.UltraLabel2.TabIndex = 3
        Me.UltraLabel2.Text = "Beschikbare ruimte na verwijderen geselecteerde export(s):"
        '
        'lblPrdSpaceAvailable
        '
        Me.lblPrdSpaceAvailable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrdSpaceAvailable.Location = New System.Drawing.Point(336, 208)
        Me.lblPrdSpaceAvailable.Name = "lblPrdSpaceAvailable"
        Me.lblPrdSpaceAvailable.Size = New System.Drawing.Size(88, 23)
        Me.lblPrdSpaceAvailable.TabIndex = 5
        '
        'lblPrdSpaceRequired
        '
        Me.lblPrdSpaceRequired.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPrdSpaceRequired.Location = New System.Drawing.Point(336, 176)
        Me.lblPrdSpaceRequired.Name = "lblPrdSpaceRequired"
        Me.lblPrdSpaceRequired.Size = New System.Drawing.Size(88, 23)
        Me.lblPrdSpaceRequired.TabIndex = 4
        '
        'UltraLabel5
        '
        Me.UltraLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel5.Location = New System.Drawing.Point(432, 208)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(40, 23)
        Me.UltraLabel5.TabIndex = 7
        Me.UltraLabel5.Text = "Bytes"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UltraLabel6.Location = New System.Drawing.Point(432, 176)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(40, 23)
        Me.UltraLabel6.TabIndex = 6
        Me.UltraLabel6.Text = "Bytes"
        '
        'usrPrdExportVerwijderOude
        '
        Me.Controls.Add(Me.UltraLabel5)
        Me.Controls.Add(Me.UltraLabel6)
        Me.Controls.Add(Me.lblPrdSpaceAvailable)
        Me.Controls.Add(Me.lblPrdSpaceRequired)
        Me.Controls.Add(Me.UltraLabel2)
        Me.Controls.Add(Me.UltraLabel1)
        Me.Controls.Add(Me.lblTeVerwijderenExports)
        Me.Controls.Add(Me.usrLvwPrdDel)
        Me.Name = "usrPrdExportVerwijderOude"
        Me.Size = New System.Drawing.Size(568, 296)
        Me.ResumeLayout(False)

    End Sub
End Class
