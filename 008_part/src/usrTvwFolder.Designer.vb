Partial Class usrTvwFolder

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents imgDlgList As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(usrTvwFolder))
        Me.imgDlgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.SuspendLayout()
        '
        'imgDlgList
        '
        Me.imgDlgList.ImageStream = CType(resources.GetObject("imgDlgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgDlgList.Tag = ""
        Me.imgDlgList.TransparentColor = System.Drawing.Color.Purple
        Me.imgDlgList.Images.SetKeyName(0, "desktop.png")
        Me.imgDlgList.Images.SetKeyName(1, "workstation1.png")
        Me.imgDlgList.Images.SetKeyName(2, "client_network_earth.png")
        Me.imgDlgList.Images.SetKeyName(3, "earth.png")
        Me.imgDlgList.Images.SetKeyName(4, "netCable.png")
        Me.imgDlgList.Images.SetKeyName(5, "clients.png")
        Me.imgDlgList.Images.SetKeyName(6, "workstation2.png")
        Me.imgDlgList.Images.SetKeyName(7, "folder_network.png")
        Me.imgDlgList.Images.SetKeyName(8, "diskdrive.png")
        Me.imgDlgList.Images.SetKeyName(9, "harddisk.png")
        Me.imgDlgList.Images.SetKeyName(10, "harddisk_network.png")
        Me.imgDlgList.Images.SetKeyName(11, "cd.png")
        Me.imgDlgList.Images.SetKeyName(12, "harddisk_questionmark.png")
        Me.imgDlgList.Images.SetKeyName(13, "harddisk_triColor.png")
        Me.imgDlgList.Images.SetKeyName(14, "folder.png")
        Me.imgDlgList.Images.SetKeyName(15, "folder_document.png")
        Me.imgDlgList.Images.SetKeyName(16, "folder_closed.png")
        Me.imgDlgList.Images.SetKeyName(17, "document.png")
        Me.imgDlgList.Images.SetKeyName(18, "QuestionMark.png")
        Me.imgDlgList.Images.SetKeyName(19, "server_earth.png")
        Me.imgDlgList.Images.SetKeyName(20, "server.png")
        Me.imgDlgList.Images.SetKeyName(21, "data.png")
        Me.imgDlgList.Images.SetKeyName(22, "diskdrive_groen.png")
        Me.imgDlgList.Images.SetKeyName(23, "folder_groen.png")
        Me.imgDlgList.Images.SetKeyName(24, "folder_closed_groen.png")
        Me.imgDlgList.Images.SetKeyName(25, "document_groen.png")
        Me.ResumeLayout(False)

    End Sub

End Class
