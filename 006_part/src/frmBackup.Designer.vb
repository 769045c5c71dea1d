Partial Class frmBackup
    Inherits frmCtrWizard

    Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code"
    ''' <summary> 
    ''' Clean up any resources being used.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary> 
    ''' Required method for Designer support - do not modify 
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnVolgende
        '
        Me.btnVolgende.Location = New System.Drawing.Point(557, 21)
        '
        'btnVoltooien
        '
        Me.btnVoltooien.Location = New System.Drawing.Point(633, 21)
        '
        'btnAnnuleren
        '
        Me.btnAnnuleren.Location = New System.Drawing.Point(717, 21)
        '
        'btnVorige
        '
        Me.btnVorige.Location = New System.Drawing.Point(481, 21)
        '
        'grpButtons
        '
        Me.grpButtons.Location = New System.Drawing.Point(0, 408)
        Me.grpButtons.Size = New System.Drawing.Size(804, 56)
        '
        'frmBackup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(804, 464)
        Me.Icon = clsMtdConstants.prpFendavelIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackup"
        Me.Text = "Back-up"
        CType(Me.grpButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
