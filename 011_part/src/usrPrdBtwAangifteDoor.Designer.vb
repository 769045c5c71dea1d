Partial Class usrPrdBtwAangifteDoor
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

    Friend WithEvents optBtwAangifteDoor As Infragistics.Win.UltraWinEditors.UltraOptionSet

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim optBtwAangifteDoor_Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
    Me.optBtwAangifteDoor = New Infragistics.Win.UltraWinEditors.UltraOptionSet
    CType(Me.optBtwAangifteDoor, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'optBtwAangifteDoor
    '
    Me.optBtwAangifteDoor.BorderStyle = Infragistics.Win.UIElementBorderStyle.None
    Me.optBtwAangifteDoor.ItemAppearance = optBtwAangifteDoor_Appearance1
    ValueListItem1.DataValue = CType(1, Short)
    ValueListItem1.DisplayText = " Mijn accountant doet de Btw-aangifte"
    ValueListItem2.DataValue = CType(0, Short)
    ValueListItem2.DisplayText = " De Btw-aangifte doe ik zelf"
    Me.optBtwAangifteDoor.Items.Add(ValueListItem1)
    Me.optBtwAangifteDoor.Items.Add(ValueListItem2)
    Me.optBtwAangifteDoor.ItemSpacingHorizontal = 10
    Me.optBtwAangifteDoor.ItemSpacingVertical = 10
    Me.optBtwAangifteDoor.Location = New System.Drawing.Point(40, 32)
    Me.optBtwAangifteDoor.Name = "optBtwAangifteDoor"
    Me.optBtwAangifteDoor.Size = New System.Drawing.Size(232, 48)
    Me.optBtwAangifteDoor.TabIndex = 0
    '
    'usrPrdBtwAangifteDoor
    '
    Me.Controls.Add(Me.optBtwAangifteDoor)
    Me.Name = "usrPrdBtwAangifteDoor"
    Me.Size = New System.Drawing.Size(336, 168)
    CType(Me.optBtwAangifteDoor, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
