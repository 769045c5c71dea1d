<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class usrBupF12AdminsInBackupSelect
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LvwFrkAdmisSelect As usrLvwFrk

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LvwFrkAdmisSelect = New usrLvwFrk
        Me.SuspendLayout()
        '
        'LvwFrkAdmisSelect
        '
        Me.LvwFrkAdmisSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LvwFrkAdmisSelect.CheckBoxes = True
        Me.LvwFrkAdmisSelect.FullRowSelect = True
        Me.LvwFrkAdmisSelect.GridLines = True
        Me.LvwFrkAdmisSelect.HideSelection = False
        Me.LvwFrkAdmisSelect.Location = New System.Drawing.Point(16, 12)
        Me.LvwFrkAdmisSelect.Name = "LvwFrkAdmisSelect"
        Me.LvwFrkAdmisSelect.prpHelpContextID = 0
        Me.LvwFrkAdmisSelect.Size = New System.Drawing.Size(544, 240)
        Me.LvwFrkAdmisSelect.TabIndex = 2
        Me.LvwFrkAdmisSelect.View = System.Windows.Forms.View.Details
        '
        'usrBupF12AdminsInBackupSelect
        '
        Me.Controls.Add(Me.LvwFrkAdmisSelect)
        Me.Name = "usrBupF12AdminsInBackupSelect"
        Me.Size = New System.Drawing.Size(580, 264)
        Me.ResumeLayout(False)

    End Sub

End Class
