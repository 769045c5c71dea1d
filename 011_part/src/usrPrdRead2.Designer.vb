Imports DorbeRel.Controls.SystemSteunen
Imports DorbeRel.Controls.SystemSteunen.Folder1000
Imports DorbeRel.Controls.SystemSteunen.ListView1000

Partial Class usrPrdRead2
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

    Public WithEvents grpBupRead2 As System.Windows.Forms.GroupBox

    Friend WithEvents usrDlgFolderAdmiRead As usrDlgFolder
    Friend WithEvents usrLvwPrdReadAdmi As usrLvwFile
    Public WithEvents usrBtnPrdRead2Verversen As usrBtn
    Public WithEvents usrBtnPrdRead2Sluiten As usrBtn
    Public WithEvents usrBtnPrdRead2ToRead3 As usrBtn
    Public WithEvents usrBtnPrdRead2ToRead1 As usrBtn
    Public WithEvents Label1 As System.Windows.Forms.Label


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpBupRead2 = New System.Windows.Forms.GroupBox
        Me.usrDlgFolderAdmiRead = New usrDlgFolder
        Me.usrLvwPrdReadAdmi = New usrLvwFile
        Me.usrBtnPrdRead2Verversen = New usrBtn
        Me.usrBtnPrdRead2Sluiten = New usrBtn
        Me.usrBtnPrdRead2ToRead3 = New usrBtn
        Me.usrBtnPrdRead2ToRead1 = New usrBtn
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpBupRead2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBupRead2
        '
        Me.grpBupRead2.BackColor = System.Drawing.SystemColors.Control
        Me.grpBupRead2.Controls.AddRange(New System.Windows.Forms.Control() {Me.usrDlgFolderAdmiRead, Me.usrLvwPrdReadAdmi, Me.usrBtnPrdRead2Verversen, Me.usrBtnPrdRead2Sluiten, Me.usrBtnPrdRead2ToRead3, Me.usrBtnPrdRead2ToRead1, Me.Label1})
        Me.grpBupRead2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpBupRead2.Name = "grpBupRead2"
        Me.grpBupRead2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpBupRead2.Size = New System.Drawing.Size(565, 337)
        Me.grpBupRead2.TabIndex = 0
        Me.grpBupRead2.TabStop = False
        Me.grpBupRead2.Text = "Administratie map selecteren"
        '
        'usrDlgFolderAdmiRead
        '
        Me.usrDlgFolderAdmiRead.Location = New System.Drawing.Point(8, 16)
        Me.usrDlgFolderAdmiRead.Name = "usrDlgFolderAdmiRead"
        Me.usrDlgFolderAdmiRead.Size = New System.Drawing.Size(544, 30)
        Me.usrDlgFolderAdmiRead.TabIndex = 1
        '
        'usrLvwPrdReadAdmi
        '
        Me.usrLvwPrdReadAdmi.FullRowSelect = True
        Me.usrLvwPrdReadAdmi.GridLines = True
        Me.usrLvwPrdReadAdmi.HideSelection = False
        Me.usrLvwPrdReadAdmi.Location = New System.Drawing.Point(9, 72)
        Me.usrLvwPrdReadAdmi.MultiSelect = False
        Me.usrLvwPrdReadAdmi.Name = "usrLvwPrdReadAdmi"
        Me.usrLvwPrdReadAdmi.Size = New System.Drawing.Size(549, 192)
        Me.usrLvwPrdReadAdmi.TabIndex = 3
        Me.usrLvwPrdReadAdmi.View = System.Windows.Forms.View.Details
        '
        'usrBtnPrdRead2Verversen
        '
        Me.usrBtnPrdRead2Verversen.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead2Verversen.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead2Verversen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead2Verversen.Location = New System.Drawing.Point(453, 271)
        Me.usrBtnPrdRead2Verversen.Name = "usrBtnPrdRead2Verversen"
        Me.usrBtnPrdRead2Verversen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead2Verversen.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead2Verversen.TabIndex = 4
        Me.usrBtnPrdRead2Verversen.Text = "V&erversen"
        '
        'usrBtnPrdRead2Sluiten
        '
        Me.usrBtnPrdRead2Sluiten.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead2Sluiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead2Sluiten.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead2Sluiten.Location = New System.Drawing.Point(453, 303)
        Me.usrBtnPrdRead2Sluiten.Name = "usrBtnPrdRead2Sluiten"
        Me.usrBtnPrdRead2Sluiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead2Sluiten.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead2Sluiten.TabIndex = 7
        Me.usrBtnPrdRead2Sluiten.Text = "Ann&uleren"
        '
        'usrBtnPrdRead2ToRead3
        '
        Me.usrBtnPrdRead2ToRead3.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead2ToRead3.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead2ToRead3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead2ToRead3.Location = New System.Drawing.Point(342, 303)
        Me.usrBtnPrdRead2ToRead3.Name = "usrBtnPrdRead2ToRead3"
        Me.usrBtnPrdRead2ToRead3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead2ToRead3.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead2ToRead3.TabIndex = 6
        Me.usrBtnPrdRead2ToRead3.Text = "V&oltooien"
        '
        'usrBtnPrdRead2ToRead1
        '
        Me.usrBtnPrdRead2ToRead1.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnPrdRead2ToRead1.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnPrdRead2ToRead1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnPrdRead2ToRead1.Location = New System.Drawing.Point(9, 303)
        Me.usrBtnPrdRead2ToRead1.Name = "usrBtnPrdRead2ToRead1"
        Me.usrBtnPrdRead2ToRead1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnPrdRead2ToRead1.Size = New System.Drawing.Size(105, 24)
        Me.usrBtnPrdRead2ToRead1.TabIndex = 5
        Me.usrBtnPrdRead2ToRead1.Text = "&Vorige"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(350, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Al aanwezige administratie(s) in de geselecteerde administratie map:"
        '
        'usrPrdRead2
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpBupRead2})
        Me.Name = "usrPrdRead2"
        Me.Size = New System.Drawing.Size(565, 337)
        Me.grpBupRead2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
