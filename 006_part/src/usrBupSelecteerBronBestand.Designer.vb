Partial Public Class usrBupSelecteerBronBestand
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents tvwFolderSelect As usrTvwFolder
    Friend WithEvents LvwDataSelect As usrLvwFile
    Friend WithEvents lblSelectieMelding As usrLbl
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.tvwFolderSelect = New usrTvwFolder
        Me.LvwDataSelect = New usrLvwFile
        Me.lblSelectieMelding = New usrLbl
        Me.edtWachtwoord = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblWachtwoord = New Infragistics.Win.Misc.UltraLabel
        Me.btnSQLservers = New Infragistics.Win.Misc.UltraButton
        Me.btnAllesSelecteren = New Infragistics.Win.Misc.UltraButton
        Me.btnNietsSelecteren = New Infragistics.Win.Misc.UltraButton
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvwFolderSelect
        '
        Me.tvwFolderSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvwFolderSelect.HideSelection = False
        Me.tvwFolderSelect.Location = New System.Drawing.Point(4, 4)
        Me.tvwFolderSelect.Name = "tvwFolderSelect"
        Me.tvwFolderSelect.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Bureaublad", 0, 0, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Mijn Documenten", 15, 15, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Deze Computer", 1, 1, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("C:\", 9, 9, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("D:\", 11, 11), New System.Windows.Forms.TreeNode("F:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("G:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("H:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("I:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("J:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("K:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("S:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("U:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("W:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("X:\", 10, 10, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)})}), New System.Windows.Forms.TreeNode("Mijn Netwerklocaties", 2, 2, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Mijn Documenten", 15, 15, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Deze Computer", 1, 1, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)})})})
        Me.tvwFolderSelect.prpHelpContextID = 0
        Me.tvwFolderSelect.Size = New System.Drawing.Size(300, 264)
        Me.tvwFolderSelect.TabIndex = 0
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
        Me.LvwDataSelect.Location = New System.Drawing.Point(304, 4)
        Me.LvwDataSelect.Name = "LvwDataSelect"
        Me.LvwDataSelect.prpHelpContextID = 0
        Me.LvwDataSelect.Size = New System.Drawing.Size(484, 236)
        Me.LvwDataSelect.TabIndex = 1
        Me.LvwDataSelect.View = System.Windows.Forms.View.Details
        '
        'lblSelectieMelding
        '
        Me.lblSelectieMelding.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSelectieMelding.ForeColor = System.Drawing.Color.Black
        Me.lblSelectieMelding.Location = New System.Drawing.Point(100, 272)
        Me.lblSelectieMelding.Name = "lblSelectieMelding"
        Me.lblSelectieMelding.prpHelpContextID = 0
        Me.lblSelectieMelding.Size = New System.Drawing.Size(440, 28)
        Me.lblSelectieMelding.TabIndex = 2
        '
        'edtWachtwoord
        '
        Me.edtWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.edtWachtwoord.Location = New System.Drawing.Point(632, 272)
        Me.edtWachtwoord.Name = "edtWachtwoord"
        Me.edtWachtwoord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.edtWachtwoord.Size = New System.Drawing.Size(152, 21)
        Me.edtWachtwoord.TabIndex = 4
        '
        'lblWachtwoord
        '
        Me.lblWachtwoord.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWachtwoord.Location = New System.Drawing.Point(552, 276)
        Me.lblWachtwoord.Name = "lblWachtwoord"
        Me.lblWachtwoord.Size = New System.Drawing.Size(72, 20)
        Me.lblWachtwoord.TabIndex = 3
        Me.lblWachtwoord.Text = "Wachtwoord"
        '
        'btnSQLservers
        '
        Me.btnSQLservers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSQLservers.Location = New System.Drawing.Point(4, 272)
        Me.btnSQLservers.Name = "btnSQLservers"
        Me.btnSQLservers.Size = New System.Drawing.Size(88, 24)
        Me.btnSQLservers.TabIndex = 7
        Me.btnSQLservers.Text = "SQL-servers"
        '
        'btnAllesSelecteren
        '
        Me.btnAllesSelecteren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAllesSelecteren.Location = New System.Drawing.Point(312, 245)
        Me.btnAllesSelecteren.Name = "btnAllesSelecteren"
        Me.btnAllesSelecteren.Size = New System.Drawing.Size(120, 24)
        Me.btnAllesSelecteren.TabIndex = 5
        Me.btnAllesSelecteren.Text = "A&lles selecteren"
        '
        'btnNietsSelecteren
        '
        Me.btnNietsSelecteren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNietsSelecteren.Location = New System.Drawing.Point(440, 245)
        Me.btnNietsSelecteren.Name = "btnNietsSelecteren"
        Me.btnNietsSelecteren.Size = New System.Drawing.Size(120, 24)
        Me.btnNietsSelecteren.TabIndex = 6
        Me.btnNietsSelecteren.Text = "&Niets selecteren"
        '
        'usrBupSelecteerBronBestand
        '
        Me.Controls.Add(Me.btnNietsSelecteren)
        Me.Controls.Add(Me.btnAllesSelecteren)
        Me.Controls.Add(Me.btnSQLservers)
        Me.Controls.Add(Me.lblWachtwoord)
        Me.Controls.Add(Me.edtWachtwoord)
        Me.Controls.Add(Me.lblSelectieMelding)
        Me.Controls.Add(Me.LvwDataSelect)
        Me.Controls.Add(Me.tvwFolderSelect)
        Me.Name = "usrBupSelecteerBronBestand"
        Me.Size = New System.Drawing.Size(792, 304)
        CType(Me.edtWachtwoord, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents edtWachtwoord As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblWachtwoord As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnSQLservers As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnAllesSelecteren As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnNietsSelecteren As Infragistics.Win.Misc.UltraButton
#End Region

End Class
