Partial Class usrPrdExportHandmatigeBlokkering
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

  Friend WithEvents lblBoekingenGeblokkeerd As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents edtHandmatigeBlokkeerDatum As Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
  Friend WithEvents lblDatumTekst As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents optBlokkeren As Infragistics.Win.UltraWinEditors.UltraOptionSet

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Me.lblDatumTekst = New Infragistics.Win.Misc.UltraLabel
    Me.lblBoekingenGeblokkeerd = New Infragistics.Win.Misc.UltraLabel
    Me.edtHandmatigeBlokkeerDatum = New Infragistics.Win.UltraWinEditors.UltraDateTimeEditor
    Me.optBlokkeren = New Infragistics.Win.UltraWinEditors.UltraOptionSet
    CType(Me.edtHandmatigeBlokkeerDatum, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.optBlokkeren, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'lblDatumTekst
    '
    Me.lblDatumTekst.Location = New System.Drawing.Point(40, 88)
    Me.lblDatumTekst.Name = "lblDatumTekst"
    Me.lblDatumTekst.Size = New System.Drawing.Size(256, 24)
    Me.lblDatumTekst.TabIndex = 2
    Me.lblDatumTekst.Text = "Boekingen mogen geblokkeerd worden tot en met"
    '
    'lblBoekingenGeblokkeerd
    '
    Me.lblBoekingenGeblokkeerd.Location = New System.Drawing.Point(40, 32)
    Me.lblBoekingenGeblokkeerd.Name = "lblBoekingenGeblokkeerd"
    Me.lblBoekingenGeblokkeerd.Size = New System.Drawing.Size(240, 16)
    Me.lblBoekingenGeblokkeerd.TabIndex = 0
    Me.lblBoekingenGeblokkeerd.Text = "Wilt u de boekingen blokkeren?"
    '
    'edtHandmatigeBlokkeerDatum
    '
    Me.edtHandmatigeBlokkeerDatum.Location = New System.Drawing.Point(288, 80)
    Me.edtHandmatigeBlokkeerDatum.MaskInput = ""
    Me.edtHandmatigeBlokkeerDatum.Name = "edtHandmatigeBlokkeerDatum"
    Me.edtHandmatigeBlokkeerDatum.TabIndex = 3
    '
    'optBlokkeren
    '
    Me.optBlokkeren.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.optBlokkeren.ItemAppearance = Appearance1
    ValueListItem1.DataValue = CType(0, Short)
    ValueListItem1.DisplayText = " Ja"
    ValueListItem2.DataValue = CType(1, Short)
    ValueListItem2.DisplayText = " Nee, blokkade opheffen"
    Me.optBlokkeren.Items.Add(ValueListItem1)
    Me.optBlokkeren.Items.Add(ValueListItem2)
    Me.optBlokkeren.ItemSpacingHorizontal = 10
    Me.optBlokkeren.ItemSpacingVertical = 10
    Me.optBlokkeren.Location = New System.Drawing.Point(288, 24)
    Me.optBlokkeren.Name = "optBlokkeren"
    Me.optBlokkeren.Size = New System.Drawing.Size(144, 48)
    Me.optBlokkeren.TabIndex = 4
    '
    'usrPrdExportHandmatigeBlokkering
    '
    Me.Controls.Add(Me.optBlokkeren)
    Me.Controls.Add(Me.edtHandmatigeBlokkeerDatum)
    Me.Controls.Add(Me.lblBoekingenGeblokkeerd)
    Me.Controls.Add(Me.lblDatumTekst)
    Me.Name = "usrPrdExportHandmatigeBlokkering"
    Me.Size = New System.Drawing.Size(472, 136)
    CType(Me.edtHandmatigeBlokkeerDatum, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.optBlokkeren, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
