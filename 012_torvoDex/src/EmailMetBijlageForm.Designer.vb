<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailMetBijlageForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAan = New System.Windows.Forms.Label
        Me.txtAan = New System.Windows.Forms.TextBox
        Me.lblCc = New System.Windows.Forms.Label
        Me.txtCc = New System.Windows.Forms.TextBox
        Me.lblOnderwerp = New System.Windows.Forms.Label
        Me.txtOnderwerp = New System.Windows.Forms.TextBox
        Me.txtBericht = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.MailAttachmentsControl1 = New torvoDex.MailAttachmentsControl
        Me.btnVerzenden = New System.Windows.Forms.Button
        Me.btnAnnuleren = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAan
        '
        Me.lblAan.AutoSize = True
        Me.lblAan.Location = New System.Drawing.Point(12, 15)
        Me.lblAan.Name = "lblAan"
        Me.lblAan.Size = New System.Drawing.Size(29, 13)
        Me.lblAan.TabIndex = 0
        Me.lblAan.Text = "Aan:"
        '
        'txtAan
        '
        Me.txtAan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAan.Location = New System.Drawing.Point(85, 12)
        Me.txtAan.Name = "txtAan"
        Me.txtAan.Size = New System.Drawing.Size(432, 20)
        Me.txtAan.TabIndex = 1
        '
        'lblCc
        '
        Me.lblCc.AutoSize = True
        Me.lblCc.Location = New System.Drawing.Point(12, 41)
        Me.lblCc.Name = "lblCc"
        Me.lblCc.Size = New System.Drawing.Size(24, 13)
        Me.lblCc.TabIndex = 2
        Me.lblCc.Text = "CC:"
        '
        'txtCc
        '
        Me.txtCc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCc.Location = New System.Drawing.Point(85, 38)
        Me.txtCc.Name = "txtCc"
        Me.txtCc.Size = New System.Drawing.Size(432, 20)
        Me.txtCc.TabIndex = 3
        '
        'lblOnderwerp
        '
        Me.lblOnderwerp.AutoSize = True
        Me.lblOnderwerp.Location = New System.Drawing.Point(12, 67)
        Me.lblOnderwerp.Name = "lblOnderwerp"
        Me.lblOnderwerp.Size = New System.Drawing.Size(61, 13)
        Me.lblOnderwerp.TabIndex = 4
        Me.lblOnderwerp.Text = "Onderwerp:"
        '
        'txtOnderwerp
        '
        Me.txtOnderwerp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOnderwerp.Location = New System.Drawing.Point(85, 64)
        Me.txtOnderwerp.Name = "txtOnderwerp"
        Me.txtOnderwerp.Size = New System.Drawing.Size(432, 20)
        Me.txtOnderwerp.TabIndex = 5
        '
        'txtBericht
        '
        Me.txtBericht.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBericht.Location = New System.Drawing.Point(12, 90)
        Me.txtBericht.Multiline = True
        Me.txtBericht.Name = "txtBericht"
        Me.txtBericht.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBericht.Size = New System.Drawing.Size(505, 164)
        Me.txtBericht.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.MailAttachmentsControl1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 260)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(505, 130)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bijlagen"
        '
        'MailAttachmentsControl1
        '
        Me.MailAttachmentsControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MailAttachmentsControl1.Location = New System.Drawing.Point(9, 19)
        Me.MailAttachmentsControl1.MinimumSize = New System.Drawing.Size(490, 105)
        Me.MailAttachmentsControl1.Name = "MailAttachmentsControl1"
        Me.MailAttachmentsControl1.Size = New System.Drawing.Size(490, 105)
        Me.MailAttachmentsControl1.TabIndex = 8
        '
        'btnVerzenden
        '
        Me.btnVerzenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVerzenden.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnVerzenden.Location = New System.Drawing.Point(12, 396)
        Me.btnVerzenden.Name = "btnVerzenden"
        Me.btnVerzenden.Size = New System.Drawing.Size(92, 28)
        Me.btnVerzenden.TabIndex = 9
        Me.btnVerzenden.Text = "&Verzenden"
        Me.btnVerzenden.UseVisualStyleBackColor = True
        '
        'btnAnnuleren
        '
        Me.btnAnnuleren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnnuleren.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnuleren.Location = New System.Drawing.Point(110, 396)
        Me.btnAnnuleren.Name = "btnAnnuleren"
        Me.btnAnnuleren.Size = New System.Drawing.Size(92, 28)
        Me.btnAnnuleren.TabIndex = 10
        Me.btnAnnuleren.Text = "&Annuleren"
        Me.btnAnnuleren.UseVisualStyleBackColor = True
        '
        'EmailMetBijlageForm
        '
        Me.AcceptButton = Me.btnVerzenden
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnuleren
        Me.ClientSize = New System.Drawing.Size(529, 431)
        Me.Controls.Add(Me.btnAnnuleren)
        Me.Controls.Add(Me.btnVerzenden)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.txtBericht)
        Me.Controls.Add(Me.txtOnderwerp)
        Me.Controls.Add(Me.lblOnderwerp)
        Me.Controls.Add(Me.txtCc)
        Me.Controls.Add(Me.lblCc)
        Me.Controls.Add(Me.txtAan)
        Me.Controls.Add(Me.lblAan)
        Me.Name = "EmailMetBijlageForm"
        Me.Text = "E-mail versturen"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAan As System.Windows.Forms.Label
    Friend WithEvents txtAan As System.Windows.Forms.TextBox
    Friend WithEvents lblCc As System.Windows.Forms.Label
    Friend WithEvents txtCc As System.Windows.Forms.TextBox
    Friend WithEvents lblOnderwerp As System.Windows.Forms.Label
    Friend WithEvents txtOnderwerp As System.Windows.Forms.TextBox
    Friend WithEvents txtBericht As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MailAttachmentsControl1 As torvoDex.MailAttachmentsControl
    Friend WithEvents btnVerzenden As System.Windows.Forms.Button
    Friend WithEvents btnAnnuleren As System.Windows.Forms.Button
End Class
