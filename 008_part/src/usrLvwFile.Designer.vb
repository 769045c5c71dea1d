Partial Class usrLvwFile
    Inherits usrLvw

#Region " Windows Form Designer generated code "

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mtdLvwFileNew()

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mnuFileName As System.Windows.Forms.ContextMenu
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents tipFiles As System.Windows.Forms.ToolTip
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(usrLvwFile))
        Me.mnuFileName = New System.Windows.Forms.ContextMenu
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.tipFiles = New System.Windows.Forms.ToolTip(Me.components)
        '
        'imgList
        '
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Purple
        '
        'tipFiles
        '
        Me.tipFiles.ShowAlways = True

    End Sub

#End Region

End Class
