Partial Class frmDlgFolder

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tmrFormClose As System.Windows.Forms.Timer
    Friend WithEvents pnlFolder As System.Windows.Forms.Panel
    Friend WithEvents splVerticaal As System.Windows.Forms.Splitter
    Friend WithEvents pnlFile As System.Windows.Forms.Panel
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents usrBtnFolderOk As usrBtn
    Friend WithEvents usrTvwFolder1 As usrTvwFolder
    Friend WithEvents lblMap As System.Windows.Forms.Label
    Friend WithEvents grpExtentie As System.Windows.Forms.GroupBox
    Friend WithEvents usrLvwFile1 As usrLvwFile
    Friend WithEvents lblExtentie As System.Windows.Forms.Label
    Friend WithEvents usrCmbExt1 As usrCmbExt
    Friend WithEvents usrBtnFolderAnnuleren As usrBtn
    Friend WithEvents usrTxtFileExtGeselecteerd As usrTxt
    Friend WithEvents lblFileExtName As System.Windows.Forms.Label
    Friend WithEvents usrBtnSqlServers As usrBtn
    Friend WithEvents usrLblMessage As usrLbl
    Friend WithEvents tmrInvoer As System.Windows.Forms.Timer
    Friend WithEvents usrCmbFolderGeselecteerd As usrCmbRecent
    Friend WithEvents lblDlgRenameTip As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDlgFolder))
        Me.tmrFormClose = New System.Windows.Forms.Timer(Me.components)
        Me.pnlFolder = New System.Windows.Forms.Panel
        Me.usrTvwFolder1 = New usrTvwFolder
        Me.grpButtons = New System.Windows.Forms.GroupBox
        Me.usrCmbFolderGeselecteerd = New usrCmbRecent
        Me.usrBtnSqlServers = New usrBtn
        Me.usrBtnFolderAnnuleren = New usrBtn
        Me.lblMap = New System.Windows.Forms.Label
        Me.usrBtnFolderOk = New usrBtn
        Me.splVerticaal = New System.Windows.Forms.Splitter
        Me.pnlFile = New System.Windows.Forms.Panel
        Me.usrLvwFile1 = New usrLvwFile
        Me.grpExtentie = New System.Windows.Forms.GroupBox
        Me.usrLblMessage = New usrLbl
        Me.lblFileExtName = New System.Windows.Forms.Label
        Me.usrTxtFileExtGeselecteerd = New usrTxt
        Me.usrCmbExt1 = New usrCmbExt
        Me.lblExtentie = New System.Windows.Forms.Label
        Me.lblDlgRenameTip = New System.Windows.Forms.Label
        Me.tmrInvoer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlFolder.SuspendLayout()
        Me.grpButtons.SuspendLayout()
        Me.pnlFile.SuspendLayout()
        Me.grpExtentie.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFolder
        '
        Me.pnlFolder.Controls.Add(Me.usrTvwFolder1)
        Me.pnlFolder.Controls.Add(Me.grpButtons)
        Me.pnlFolder.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFolder.Location = New System.Drawing.Point(0, 0)
        Me.pnlFolder.Name = "pnlFolder"
        Me.pnlFolder.Size = New System.Drawing.Size(300, 437)
        Me.pnlFolder.TabIndex = 0
        '
        'usrTvwFolder1
        '
        Me.usrTvwFolder1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usrTvwFolder1.HideSelection = False
        Me.usrTvwFolder1.Location = New System.Drawing.Point(0, 0)
        Me.usrTvwFolder1.Name = "usrTvwFolder1"
        Me.usrTvwFolder1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Bureaublad", 0, 0, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Mijn Documenten", 15, 15, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)}), New System.Windows.Forms.TreeNode("Deze Computer", 1, 1, New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("Dummy", 18, 18)})})})
        Me.usrTvwFolder1.prpHelpContextID = 0
        Me.usrTvwFolder1.Size = New System.Drawing.Size(300, 285)
        Me.usrTvwFolder1.TabIndex = 1
        '
        'grpButtons
        '
        Me.grpButtons.Controls.Add(Me.usrCmbFolderGeselecteerd)
        Me.grpButtons.Controls.Add(Me.usrBtnSqlServers)
        Me.grpButtons.Controls.Add(Me.usrBtnFolderAnnuleren)
        Me.grpButtons.Controls.Add(Me.lblMap)
        Me.grpButtons.Controls.Add(Me.usrBtnFolderOk)
        Me.grpButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpButtons.Location = New System.Drawing.Point(0, 285)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(300, 152)
        Me.grpButtons.TabIndex = 2
        Me.grpButtons.TabStop = False
        '
        'usrCmbFolderGeselecteerd
        '
        Me.usrCmbFolderGeselecteerd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrCmbFolderGeselecteerd.Location = New System.Drawing.Point(17, 77)
        Me.usrCmbFolderGeselecteerd.Name = "usrCmbFolderGeselecteerd"
        Me.usrCmbFolderGeselecteerd.prpHelpContextID = 0
        Me.usrCmbFolderGeselecteerd.Size = New System.Drawing.Size(272, 21)
        Me.usrCmbFolderGeselecteerd.TabIndex = 8
        '
        'usrBtnSqlServers
        '
        Me.usrBtnSqlServers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrBtnSqlServers.Location = New System.Drawing.Point(15, 116)
        Me.usrBtnSqlServers.Name = "usrBtnSqlServers"
        Me.usrBtnSqlServers.prpHelpContextID = 0
        Me.usrBtnSqlServers.Size = New System.Drawing.Size(88, 27)
        Me.usrBtnSqlServers.TabIndex = 7
        Me.usrBtnSqlServers.Text = "S&QL-servers"
        '
        'usrBtnFolderAnnuleren
        '
        Me.usrBtnFolderAnnuleren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrBtnFolderAnnuleren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.usrBtnFolderAnnuleren.Location = New System.Drawing.Point(107, 116)
        Me.usrBtnFolderAnnuleren.Name = "usrBtnFolderAnnuleren"
        Me.usrBtnFolderAnnuleren.prpHelpContextID = 0
        Me.usrBtnFolderAnnuleren.Size = New System.Drawing.Size(88, 27)
        Me.usrBtnFolderAnnuleren.TabIndex = 5
        Me.usrBtnFolderAnnuleren.Text = "Ann&uleren"
        '
        'lblMap
        '
        Me.lblMap.Location = New System.Drawing.Point(16, 57)
        Me.lblMap.Name = "lblMap"
        Me.lblMap.Size = New System.Drawing.Size(92, 13)
        Me.lblMap.TabIndex = 3
        Me.lblMap.Text = "Map:"
        Me.lblMap.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'usrBtnFolderOk
        '
        Me.usrBtnFolderOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrBtnFolderOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.usrBtnFolderOk.Location = New System.Drawing.Point(199, 116)
        Me.usrBtnFolderOk.Name = "usrBtnFolderOk"
        Me.usrBtnFolderOk.prpHelpContextID = 0
        Me.usrBtnFolderOk.Size = New System.Drawing.Size(88, 27)
        Me.usrBtnFolderOk.TabIndex = 6
        Me.usrBtnFolderOk.Text = "&Ok"
        '
        'splVerticaal
        '
        Me.splVerticaal.Location = New System.Drawing.Point(300, 0)
        Me.splVerticaal.MinExtra = 500
        Me.splVerticaal.MinSize = 300
        Me.splVerticaal.Name = "splVerticaal"
        Me.splVerticaal.Size = New System.Drawing.Size(5, 437)
        Me.splVerticaal.TabIndex = 1
        Me.splVerticaal.TabStop = False
        '
        'pnlFile
        '
        Me.pnlFile.Controls.Add(Me.usrLvwFile1)
        Me.pnlFile.Controls.Add(Me.grpExtentie)
        Me.pnlFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFile.Location = New System.Drawing.Point(305, 0)
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.Size = New System.Drawing.Size(511, 437)
        Me.pnlFile.TabIndex = 2
        '
        'usrLvwFile1
        '
        Me.usrLvwFile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usrLvwFile1.FullRowSelect = True
        Me.usrLvwFile1.GridLines = True
        Me.usrLvwFile1.HideSelection = False
        Me.usrLvwFile1.Location = New System.Drawing.Point(0, 0)
        Me.usrLvwFile1.MultiSelect = False
        Me.usrLvwFile1.Name = "usrLvwFile1"
        Me.usrLvwFile1.prpHelpContextID = 0
        Me.usrLvwFile1.Size = New System.Drawing.Size(511, 285)
        Me.usrLvwFile1.TabIndex = 7
        Me.usrLvwFile1.View = System.Windows.Forms.View.Details
        '
        'grpExtentie
        '
        Me.grpExtentie.Controls.Add(Me.usrLblMessage)
        Me.grpExtentie.Controls.Add(Me.lblFileExtName)
        Me.grpExtentie.Controls.Add(Me.usrTxtFileExtGeselecteerd)
        Me.grpExtentie.Controls.Add(Me.usrCmbExt1)
        Me.grpExtentie.Controls.Add(Me.lblExtentie)
        Me.grpExtentie.Controls.Add(Me.lblDlgRenameTip)
        Me.grpExtentie.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpExtentie.Location = New System.Drawing.Point(0, 285)
        Me.grpExtentie.Name = "grpExtentie"
        Me.grpExtentie.Size = New System.Drawing.Size(511, 152)
        Me.grpExtentie.TabIndex = 8
        Me.grpExtentie.TabStop = False
        '
        'usrLblMessage
        '
        Me.usrLblMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrLblMessage.Location = New System.Drawing.Point(294, 33)
        Me.usrLblMessage.Name = "usrLblMessage"
        Me.usrLblMessage.prpHelpContextID = 0
        Me.usrLblMessage.Size = New System.Drawing.Size(200, 26)
        Me.usrLblMessage.TabIndex = 18
        Me.usrLblMessage.Text = "..."
        '
        'lblFileExtName
        '
        Me.lblFileExtName.Location = New System.Drawing.Point(7, 124)
        Me.lblFileExtName.Name = "lblFileExtName"
        Me.lblFileExtName.Size = New System.Drawing.Size(105, 13)
        Me.lblFileExtName.TabIndex = 16
        Me.lblFileExtName.Text = "&Bestandsnaam:"
        Me.lblFileExtName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFileExtName.Visible = False
        '
        'usrTxtFileExtGeselecteerd
        '
        Me.usrTxtFileExtGeselecteerd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrTxtFileExtGeselecteerd.Location = New System.Drawing.Point(112, 120)
        Me.usrTxtFileExtGeselecteerd.Name = "usrTxtFileExtGeselecteerd"
        Me.usrTxtFileExtGeselecteerd.prpHelpContextID = 0
        Me.usrTxtFileExtGeselecteerd.Size = New System.Drawing.Size(383, 20)
        Me.usrTxtFileExtGeselecteerd.TabIndex = 17
        Me.usrTxtFileExtGeselecteerd.Text = ""
        Me.usrTxtFileExtGeselecteerd.Visible = False
        '
        'usrCmbExt1
        '
        Me.usrCmbExt1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrCmbExt1.Enabled = False
        Me.usrCmbExt1.Items.AddRange(New Object() {"Alle files (*.*)"})
        Me.usrCmbExt1.Location = New System.Drawing.Point(113, 76)
        Me.usrCmbExt1.Name = "usrCmbExt1"
        Me.usrCmbExt1.prpHelpContextID = 0
        Me.usrCmbExt1.Size = New System.Drawing.Size(383, 21)
        Me.usrCmbExt1.TabIndex = 13
        '
        'lblExtentie
        '
        Me.lblExtentie.Location = New System.Drawing.Point(10, 80)
        Me.lblExtentie.Name = "lblExtentie"
        Me.lblExtentie.Size = New System.Drawing.Size(101, 13)
        Me.lblExtentie.TabIndex = 12
        Me.lblExtentie.Text = "Bestands &type:"
        Me.lblExtentie.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDlgRenameTip
        '
        Me.lblDlgRenameTip.Location = New System.Drawing.Point(15, 15)
        Me.lblDlgRenameTip.Name = "lblDlgRenameTip"
        Me.lblDlgRenameTip.Size = New System.Drawing.Size(481, 13)
        Me.lblDlgRenameTip.TabIndex = 19
        Me.lblDlgRenameTip.Text = "Bestandsnaam wijzigen: Selecteer het bestand en druk op F2."
        Me.lblDlgRenameTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrInvoer
        '
        Me.tmrInvoer.Interval = 1000
        '
        'frmDlgFolder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(816, 437)
        Me.Controls.Add(Me.pnlFile)
        Me.Controls.Add(Me.splVerticaal)
        Me.Controls.Add(Me.pnlFolder)
        Me.Icon = clsMtdConstants.prpFendavelIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 400)
        Me.Name = "frmDlgFolder"
        Me.Text = "   Map selecteren"
        Me.pnlFolder.ResumeLayout(False)
        Me.grpButtons.ResumeLayout(False)
        Me.pnlFile.ResumeLayout(False)
        Me.grpExtentie.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
