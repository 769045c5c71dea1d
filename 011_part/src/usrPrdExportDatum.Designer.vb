Partial Class usrPrdExportDatum
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents edtDatumTotEnMet As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Friend WithEvents lblDatumTotEnMet As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInfoBlokkering As Infragistics.Win.Misc.UltraLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.edtDatumTotEnMet = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Me.lblDatumTotEnMet = New Infragistics.Win.Misc.UltraLabel
    Me.lblInfoBlokkering = New Infragistics.Win.Misc.UltraLabel
    CType(Me.edtDatumTotEnMet, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'edtDatumTotEnMet
    '
    Me.edtDatumTotEnMet.Location = New System.Drawing.Point(320, 32)
    Me.edtDatumTotEnMet.MaskInput = ""
    Me.edtDatumTotEnMet.Name = "edtDatumTotEnMet"
    Me.edtDatumTotEnMet.Nullable = False
    Me.edtDatumTotEnMet.TabIndex = 1
    '
    'lblDatumTotEnMet
    '
    Me.lblDatumTotEnMet.Location = New System.Drawing.Point(40, 32)
    Me.lblDatumTotEnMet.Name = "lblDatumTotEnMet"
    Me.lblDatumTotEnMet.Padding = New System.Drawing.Size(0, 2)
    Me.lblDatumTotEnMet.Size = New System.Drawing.Size(280, 23)
    Me.lblDatumTotEnMet.TabIndex = 0
    Me.lblDatumTotEnMet.Text = "De boekingen moeten worden gecontroleerd tot en met"
    '
    'lblInfoBlokkering
    '
    Me.lblInfoBlokkering.Location = New System.Drawing.Point(40, 56)
    Me.lblInfoBlokkering.Name = "lblInfoBlokkering"
    Me.lblInfoBlokkering.Size = New System.Drawing.Size(248, 23)
    Me.lblInfoBlokkering.TabIndex = 4
    Me.lblInfoBlokkering.Text = "Deze zijn daardoor voor mijzelf geblokkeerd"
    '
    'usrPrdExportDatum
    '
    Me.Controls.Add(Me.lblInfoBlokkering)
    Me.Controls.Add(Me.lblDatumTotEnMet)
    Me.Controls.Add(Me.edtDatumTotEnMet)
    Me.Name = "usrPrdExportDatum"
    Me.Size = New System.Drawing.Size(496, 192)
    CType(Me.edtDatumTotEnMet, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
