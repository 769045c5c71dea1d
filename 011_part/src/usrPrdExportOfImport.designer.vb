Partial Class usrPrdExportOfImport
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Me.lblWatWiltUDoen = New Infragistics.Win.Misc.UltraLabel
        Me.optKeuze = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        Me.fmeInfo = New Infragistics.Win.Misc.UltraGroupBox
        Me.lblInfoWaarde2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfoTekst2 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfoWaarde1 = New Infragistics.Win.Misc.UltraLabel
        Me.lblInfoTekst1 = New Infragistics.Win.Misc.UltraLabel
        CType(Me.optKeuze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fmeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fmeInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWatWiltUDoen
        '
        Me.lblWatWiltUDoen.Location = New System.Drawing.Point(40, 88)
        Me.lblWatWiltUDoen.Name = "lblWatWiltUDoen"
        Me.lblWatWiltUDoen.Size = New System.Drawing.Size(100, 16)
        Me.lblWatWiltUDoen.TabIndex = 0
        Me.lblWatWiltUDoen.Text = "Wat wilt u doen?"
        '
        'optKeuze
        '
        Me.optKeuze.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optKeuze.ItemAppearance = Appearance1
        ValueListItem1.DataValue = CType(1, Short)
        ValueListItem1.DisplayText = " Periode naar accountant exporteren"
        ValueListItem2.DataValue = CType(2, Short)
        ValueListItem2.DisplayText = " Periode van accountant importeren"
        ValueListItem3.DataValue = CType(3, Short)
        ValueListItem3.DisplayText = " Boekingen laatst gecontroleerde periode vrijgeven"
        ValueListItem4.DataValue = CType(4, Short)
        ValueListItem4.DisplayText = " Periode blokkering zonder exporteren"
        ValueListItem5.DataValue = CType(5, Short)
        ValueListItem5.DisplayText = " Laatste export naar accountant opheffen"
        Me.optKeuze.Items.Add(ValueListItem1)
        Me.optKeuze.Items.Add(ValueListItem2)
        Me.optKeuze.Items.Add(ValueListItem3)
        Me.optKeuze.Items.Add(ValueListItem4)
        Me.optKeuze.Items.Add(ValueListItem5)
        Me.optKeuze.ItemSpacingVertical = 10
        Me.optKeuze.Location = New System.Drawing.Point(40, 104)
        Me.optKeuze.Name = "optKeuze"
        Me.optKeuze.Size = New System.Drawing.Size(280, 120)
        Me.optKeuze.TabIndex = 1
        '
        'fmeInfo
        '
        Me.fmeInfo.Controls.Add(Me.lblInfoWaarde2)
        Me.fmeInfo.Controls.Add(Me.lblInfoTekst2)
        Me.fmeInfo.Controls.Add(Me.lblInfoWaarde1)
        Me.fmeInfo.Controls.Add(Me.lblInfoTekst1)
        Me.fmeInfo.Location = New System.Drawing.Point(320, 120)
        Me.fmeInfo.Name = "fmeInfo"
        Me.fmeInfo.Size = New System.Drawing.Size(224, 80)
        Me.fmeInfo.SupportThemes = False
        Me.fmeInfo.TabIndex = 4
        Me.fmeInfo.Text = "In code gevuld"
        '
        'lblInfoWaarde2
        '
        Me.lblInfoWaarde2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoWaarde2.Location = New System.Drawing.Point(144, 48)
        Me.lblInfoWaarde2.Name = "lblInfoWaarde2"
        Me.lblInfoWaarde2.Size = New System.Drawing.Size(72, 23)
        Me.lblInfoWaarde2.TabIndex = 5
        Me.lblInfoWaarde2.Text = "31-12-2005"
        '
        'lblInfoTekst2
        '
        Me.lblInfoTekst2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblInfoTekst2.Location = New System.Drawing.Point(8, 48)
        Me.lblInfoTekst2.Name = "lblInfoTekst2"
        Me.lblInfoTekst2.Size = New System.Drawing.Size(136, 23)
        Me.lblInfoTekst2.TabIndex = 4
        Me.lblInfoTekst2.Text = "Exportdatum:"
        '
        'lblInfoWaarde1
        '
        Me.lblInfoWaarde1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfoWaarde1.Location = New System.Drawing.Point(144, 24)
        Me.lblInfoWaarde1.Name = "lblInfoWaarde1"
        Me.lblInfoWaarde1.Size = New System.Drawing.Size(72, 23)
        Me.lblInfoWaarde1.TabIndex = 1
        Me.lblInfoWaarde1.Text = "31-12-2005"
        '
        'lblInfoTekst1
        '
        Me.lblInfoTekst1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblInfoTekst1.Location = New System.Drawing.Point(8, 24)
        Me.lblInfoTekst1.Name = "lblInfoTekst1"
        Me.lblInfoTekst1.Size = New System.Drawing.Size(136, 23)
        Me.lblInfoTekst1.TabIndex = 0
        Me.lblInfoTekst1.Text = "Gecontroleerd tot en met:"
        '
        'usrPrdExportOfImport
        '
        Me.Controls.Add(Me.fmeInfo)
        Me.Controls.Add(Me.optKeuze)
        Me.Controls.Add(Me.lblWatWiltUDoen)
        Me.Name = "usrPrdExportOfImport"
        Me.Size = New System.Drawing.Size(544, 264)
        CType(Me.optKeuze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fmeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fmeInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWatWiltUDoen As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents fmeInfo As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents lblInfoTekst1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInfoWaarde1 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInfoTekst2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblInfoWaarde2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents optKeuze As Infragistics.Win.UltraWinEditors.UltraOptionSet

End Class
