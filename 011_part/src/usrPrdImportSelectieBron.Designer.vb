Partial Class usrPrdImportSelectieBron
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

    Friend WithEvents lblWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents edtWachtwoord As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblSelectieMelding As usrLbl
    Friend WithEvents LvwDataSelect As usrLvwFile
    Friend WithEvents tvwFolderSelect As usrTvwFolder

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.edtWachtwoord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblSelectieMelding = New usrLbl
        Me.LvwDataSelect = New usrLvwFile
        Me.tvwFolderSelect = New usrTvwFolder
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWachtwoord.Location = New System.Drawing.Point(480, 272)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.Size = New System.Drawing.Size(72, 20)
        Me.lblWachtwoord.TabIndex = 8
        Me.lblWachtwoord.Text = "Wachtwoord"
        '
        'edtWachtwoord
        '
        Me.edtWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoord.Location = New System.Drawing.Point(560, 264)
        Me.edtWachtwoord.Name = "edtWachtwoord"
        Me.edtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoord.Size = New System.Drawing.Size(152, 21)
        Me.edtWachtwoord.TabIndex = 9
        '
        'lblSelectieMelding
        '
        Me.lblSelectieMelding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelectieMelding.Location = New System.Drawing.Point(8, 264)
        Me.lblSelectieMelding.Name = "lblSelectieMelding"
        Me.lblSelectieMelding.prpHelpContextID = 0
        Me.lblSelectieMelding.Size = New System.Drawing.Size(456, 28)
        Me.lblSelectieMelding.TabIndex = 7
        '
        'LvwDataSelect
        '
        Me.LvwDataSelect.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvwDataSelect.CheckBoxes = True
        Me.LvwDataSelect.FullRowSelect = True
        Me.LvwDataSelect.GridLines = True
        Me.LvwDataSelect.HideSelection = False
        Me.LvwDataSelect.Location = New System.Drawing.Point(312, 8)
        Me.LvwDataSelect.Name = "LvwDataSelect"
        Me.LvwDataSelect.prpHelpContextID = 0
        Me.LvwDataSelect.Size = New System.Drawing.Size(400, 248)
        Me.LvwDataSelect.TabIndex = 6
        Me.LvwDataSelect.View = System.Windows.Forms.View.Details
        '
        'tvwFolderSelect
        '
        Me.tvwFolderSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvwFolderSelect.HideSelection = False
        Me.tvwFolderSelect.Location = New System.Drawing.Point(8, 8)
        Me.tvwFolderSelect.Name = "tvwFolderSelect"
        Me.tvwFolderSelect.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Bureaublad", 0, 0, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Mijn Documenten", 15, 15, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Deze Computer", 1, 1, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("C:\", 9, 9, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("D:\", 11, 11), New System.Windows.Forms.TreeNode("F:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("G:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("H:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("I:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("J:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("K:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("S:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("U:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("W:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("X:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)})}), New System.Windows.Forms.TreeNode("Mijn Netwerklocaties", 2, 2, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Mijn Documenten", 15, 15, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Deze Computer", 1, 1, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)})})})
        Me.tvwFolderSelect.prpHelpContextID = 0
        Me.tvwFolderSelect.Size = New System.Drawing.Size(300, 248)
        Me.tvwFolderSelect.TabIndex = 5
        '
        'usrPrdImportSelectieBron
        '
        Me.Controls.Add(Me.lblWachtwoord)
        Me.Controls.Add(Me.edtWachtwoord)
        Me.Controls.Add(Me.lblSelectieMelding)
        Me.Controls.Add(Me.LvwDataSelect)
        Me.Controls.Add(Me.tvwFolderSelect)
        Me.Name = "usrPrdImportSelectieBron"
        Me.Size = New System.Drawing.Size(720, 304)
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
