<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrBupF0MakenOfTerugZetten
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblBupWatWiltUDoen As Infragistics.Win.Misc.UltraLabel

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
        Me.lblBupWatWiltUDoen = New Infragistics.Win.Misc.UltraLabel
        Me.optBupMaken = New Infragistics.Win.UltraWinEditors.UltraOptionSet
        CType(Me.optBupMaken, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBupWatWiltUDoen
        '
        Me.lblBupWatWiltUDoen.Location = New System.Drawing.Point(44, 44)
        Me.lblBupWatWiltUDoen.Name = "lblBupWatWiltUDoen"
        Me.lblBupWatWiltUDoen.TabIndex = 0
        Me.lblBupWatWiltUDoen.Text = "Wat wilt u doen?"
        '
        'optBupMaken
        '
        Me.optBupMaken.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
        Me.optBupMaken.ItemAppearance = Appearance1
        ValueListItem1.DataValue = CType(0, Short)
        ValueListItem1.DisplayText = "Back-up maken"
        ValueListItem2.DataValue = CType(1, Short)
        ValueListItem2.DisplayText = "Back-up terugzetten"
        Me.optBupMaken.Items.Add(ValueListItem1)
        Me.optBupMaken.Items.Add(ValueListItem2)
        Me.optBupMaken.ItemSpacingHorizontal = 10
        Me.optBupMaken.ItemSpacingVertical = 10
        Me.optBupMaken.Location = New System.Drawing.Point(96, 96)
        Me.optBupMaken.Name = "optBupMaken"
        Me.optBupMaken.Size = New System.Drawing.Size(124, 52)
        Me.optBupMaken.TabIndex = 1
        Me.optBupMaken.Tag = ""
        '
        'usrBupF0MakenOfTerugZetten
        '
        Me.Controls.Add(Me.lblBupWatWiltUDoen)
        Me.Controls.Add(Me.optBupMaken)
        Me.Name = "usrBupF0MakenOfTerugZetten"
        Me.Size = New System.Drawing.Size(304, 196)
        CType(Me.optBupMaken, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents optBupMaken As Infragistics.Win.UltraWinEditors.UltraOptionSet

End Class
