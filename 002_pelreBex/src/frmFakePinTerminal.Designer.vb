<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFakePinTerminal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.lblBedrag = New System.Windows.Forms.Label()
        Me.nudBedrag = New System.Windows.Forms.NumericUpDown()
        Me.lblTerminalNummer = New System.Windows.Forms.Label()
        Me.txtTerminalNummer = New System.Windows.Forms.TextBox()
        Me.lblKaart = New System.Windows.Forms.Label()
        Me.cboKaart = New System.Windows.Forms.ComboBox()
        Me.lblResultaat = New System.Windows.Forms.Label()
        Me.cboResultaat = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        CType(Me.nudBedrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBedrag
        '
        Me.lblBedrag.AutoSize = True
        Me.lblBedrag.Location = New System.Drawing.Point(12, 15)
        Me.lblBedrag.Name = "lblBedrag"
        Me.lblBedrag.Text = "Bedrag"
        '
        'nudBedrag
        '
        Me.nudBedrag.DecimalPlaces = 2
        Me.nudBedrag.Location = New System.Drawing.Point(120, 12)
        Me.nudBedrag.Maximum = New Decimal(New Integer() {999999999, 0, 0, 131072})
        Me.nudBedrag.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147352576})
        Me.nudBedrag.Name = "nudBedrag"
        Me.nudBedrag.Size = New System.Drawing.Size(150, 20)
        Me.nudBedrag.TabIndex = 0
        '
        'lblTerminalNummer
        '
        Me.lblTerminalNummer.AutoSize = True
        Me.lblTerminalNummer.Location = New System.Drawing.Point(12, 41)
        Me.lblTerminalNummer.Name = "lblTerminalNummer"
        Me.lblTerminalNummer.Text = "Terminalnummer"
        '
        'txtTerminalNummer
        '
        Me.txtTerminalNummer.Location = New System.Drawing.Point(120, 38)
        Me.txtTerminalNummer.MaxLength = 8
        Me.txtTerminalNummer.Name = "txtTerminalNummer"
        Me.txtTerminalNummer.Size = New System.Drawing.Size(150, 20)
        Me.txtTerminalNummer.TabIndex = 1
        Me.txtTerminalNummer.Text = "00000001"
        '
        'lblKaart
        '
        Me.lblKaart.AutoSize = True
        Me.lblKaart.Location = New System.Drawing.Point(12, 67)
        Me.lblKaart.Name = "lblKaart"
        Me.lblKaart.Text = "Kaartuitgever"
        '
        'cboKaart
        '
        Me.cboKaart.Items.AddRange(New Object() {"00", "EC", "VI", "MX", "DC", "JC", "CK", "LK"})
        Me.cboKaart.Location = New System.Drawing.Point(120, 64)
        Me.cboKaart.MaxLength = 2
        Me.cboKaart.Name = "cboKaart"
        Me.cboKaart.Size = New System.Drawing.Size(150, 21)
        Me.cboKaart.TabIndex = 2
        Me.cboKaart.Text = "EC"
        '
        'lblResultaat
        '
        Me.lblResultaat.AutoSize = True
        Me.lblResultaat.Location = New System.Drawing.Point(12, 94)
        Me.lblResultaat.Name = "lblResultaat"
        Me.lblResultaat.Text = "Resultaat"
        '
        'cboResultaat
        '
        Me.cboResultaat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboResultaat.Location = New System.Drawing.Point(120, 91)
        Me.cboResultaat.Name = "cboResultaat"
        Me.cboResultaat.Size = New System.Drawing.Size(150, 21)
        Me.cboResultaat.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(195, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmFakePinTerminal
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 159)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblBedrag)
        Me.Controls.Add(Me.nudBedrag)
        Me.Controls.Add(Me.lblTerminalNummer)
        Me.Controls.Add(Me.txtTerminalNummer)
        Me.Controls.Add(Me.lblKaart)
        Me.Controls.Add(Me.cboKaart)
        Me.Controls.Add(Me.lblResultaat)
        Me.Controls.Add(Me.cboResultaat)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmFakePinTerminal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gesimuleerde pinterminal"
        CType(Me.nudBedrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblBedrag As System.Windows.Forms.Label
    Friend WithEvents nudBedrag As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTerminalNummer As System.Windows.Forms.Label
    Friend WithEvents txtTerminalNummer As System.Windows.Forms.TextBox
    Friend WithEvents lblKaart As System.Windows.Forms.Label
    Friend WithEvents cboKaart As System.Windows.Forms.ComboBox
    Friend WithEvents lblResultaat As System.Windows.Forms.Label
    Friend WithEvents cboResultaat As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
