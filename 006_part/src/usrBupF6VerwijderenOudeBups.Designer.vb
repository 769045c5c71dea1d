Partial Class usrBupF6VerwijderenOudeBups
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpBupWrite4 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LvwBupDel = New usrLvwFile
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblBupSpaceAvailable = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblBupSpaceRequired = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpBupWrite4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBupWrite4
        '
        Me.grpBupWrite4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBupWrite4.BackColor = System.Drawing.SystemColors.Control
        Me.grpBupWrite4.Controls.Add(Me.Label5)
        Me.grpBupWrite4.Controls.Add(Me.Label3)
        Me.grpBupWrite4.Controls.Add(Me.LvwBupDel)
        Me.grpBupWrite4.Controls.Add(Me.Label4)
        Me.grpBupWrite4.Controls.Add(Me.lblBupSpaceAvailable)
        Me.grpBupWrite4.Controls.Add(Me.Label2)
        Me.grpBupWrite4.Controls.Add(Me.lblBupSpaceRequired)
        Me.grpBupWrite4.Controls.Add(Me.Label1)
        Me.grpBupWrite4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpBupWrite4.Location = New System.Drawing.Point(12, 4)
        Me.grpBupWrite4.Name = "grpBupWrite4"
        Me.grpBupWrite4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpBupWrite4.Size = New System.Drawing.Size(572, 284)
        Me.grpBupWrite4.TabIndex = 1
        Me.grpBupWrite4.TabStop = False
        Me.grpBupWrite4.Text = "Te verwijderen back-up(s) selecteren"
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
        Me.Label5.Size = New System.Drawing.Size(33, 16)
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
        Me.Label3.Size = New System.Drawing.Size(33, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Bytes"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LvwBupDel
        '
        Me.LvwBupDel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwBupDel.CheckBoxes = True
        Me.LvwBupDel.FullRowSelect = True
        Me.LvwBupDel.GridLines = True
        Me.LvwBupDel.HideSelection = False
        Me.LvwBupDel.Location = New System.Drawing.Point(9, 48)
        Me.LvwBupDel.Name = "LvwBupDel"
        Me.LvwBupDel.prpHelpContextID = 0
        Me.LvwBupDel.Size = New System.Drawing.Size(556, 168)
        Me.LvwBupDel.TabIndex = 2
        Me.LvwBupDel.View = System.Windows.Forms.View.Details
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
        Me.Label4.Size = New System.Drawing.Size(308, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Beschikbare ruimte na verwijderen geselecteerde back-up(s):"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBupSpaceAvailable
        '
        Me.lblBupSpaceAvailable.BackColor = System.Drawing.SystemColors.Control
        Me.lblBupSpaceAvailable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBupSpaceAvailable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBupSpaceAvailable.Location = New System.Drawing.Point(316, 249)
        Me.lblBupSpaceAvailable.Name = "lblBupSpaceAvailable"
        Me.lblBupSpaceAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBupSpaceAvailable.Size = New System.Drawing.Size(85, 13)
        Me.lblBupSpaceAvailable.TabIndex = 7
        Me.lblBupSpaceAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label2.Size = New System.Drawing.Size(269, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Geschatte benodigde ruimte voor de nieuwe back-up:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBupSpaceRequired
        '
        Me.lblBupSpaceRequired.BackColor = System.Drawing.SystemColors.Control
        Me.lblBupSpaceRequired.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBupSpaceRequired.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBupSpaceRequired.Location = New System.Drawing.Point(316, 229)
        Me.lblBupSpaceRequired.Name = "lblBupSpaceRequired"
        Me.lblBupSpaceRequired.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBupSpaceRequired.Size = New System.Drawing.Size(85, 13)
        Me.lblBupSpaceRequired.TabIndex = 4
        Me.lblBupSpaceRequired.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.Label1.Size = New System.Drawing.Size(304, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Te verwijderen back-up(s) uit de geselecteerde back-up map:"
        '
        'usrBupF6VerwijderenOudeBups
        '
        Me.Controls.Add(Me.grpBupWrite4)
        Me.Name = "usrBupF6VerwijderenOudeBups"
        Me.Size = New System.Drawing.Size(592, 296)
        Me.grpBupWrite4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents grpBupWrite4 As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblBupSpaceAvailable As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblBupSpaceRequired As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LvwBupDel As usrLvwFile
End Class
