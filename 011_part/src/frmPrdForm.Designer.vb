Partial Class frmPrdForm
    Inherits frmCtrWizard

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tmrFormClose As System.Windows.Forms.Timer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPrdForm))
        Me.tmrFormClose = New System.Windows.Forms.Timer(Me.components)
        Me.txtHistoryInfo = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpButtons.SuspendLayout()
        CType(Me.txtHistoryInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnVoltooien
        '
        Me.btnVoltooien.Location = New System.Drawing.Point(610, 20)
        Me.btnVoltooien.Name = "btnVoltooien"
        '
        'btnAnnuleren
        '
        Me.btnAnnuleren.Location = New System.Drawing.Point(696, 20)
        Me.btnAnnuleren.Name = "btnAnnuleren"
        '
        'btnVolgende
        '
        Me.btnVolgende.Location = New System.Drawing.Point(525, 20)
        Me.btnVolgende.Name = "btnVolgende"
        '
        'btnVorige
        '
        Me.btnVorige.Location = New System.Drawing.Point(450, 20)
        Me.btnVorige.Name = "btnVorige"
        '
        'grpButtons
        '
        Me.grpButtons.Location = New System.Drawing.Point(0, 320)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(784, 56)
        '
        'txtHistoryInfo
        '
        Me.txtHistoryInfo.AlwaysInEditMode = True
        Me.txtHistoryInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHistoryInfo.Appearance = Appearance1
        Me.txtHistoryInfo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Solid
        Me.txtHistoryInfo.CausesValidation = False
        Me.txtHistoryInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistoryInfo.Location = New System.Drawing.Point(552, 80)
        Me.txtHistoryInfo.Multiline = True
        Me.txtHistoryInfo.Name = "txtHistoryInfo"
        Me.txtHistoryInfo.ReadOnly = True
        Me.txtHistoryInfo.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHistoryInfo.Size = New System.Drawing.Size(232, 240)
        Me.txtHistoryInfo.TabIndex = 102
        Me.txtHistoryInfo.Text = "UltraTextEditor1"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(552, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(230, 16)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Historie"
        '
        'frmPrdForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 376)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtHistoryInfo)
        Me.Icon = clsMtdConstants.prpFendavelIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 404)
        Me.Name = "frmPrdForm"
        Me.Text = "  Periode uitwisseling"
        Me.Controls.SetChildIndex(Me.txtHistoryInfo, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.grpButtons, 0)
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpButtons.ResumeLayout(False)
        CType(Me.txtHistoryInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtHistoryInfo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
