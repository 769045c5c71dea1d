Partial Class usrDlgFolder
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

    Public WithEvents usrBtnDlgFolder As usrBtn
    Public WithEvents usrTxtDlgFolder As usrTxt
    Public WithEvents lblDlgFolderLabel As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.usrBtnDlgFolder = New usrBtn
        Me.usrTxtDlgFolder = New usrTxt
        Me.lblDlgFolderLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'usrBtnDlgFolder
        '
        Me.usrBtnDlgFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrBtnDlgFolder.BackColor = System.Drawing.SystemColors.Control
        Me.usrBtnDlgFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.usrBtnDlgFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.usrBtnDlgFolder.Location = New System.Drawing.Point(483, 4)
        Me.usrBtnDlgFolder.Name = "usrBtnDlgFolder"
        Me.usrBtnDlgFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrBtnDlgFolder.Size = New System.Drawing.Size(69, 24)
        Me.usrBtnDlgFolder.TabIndex = 2
        Me.usrBtnDlgFolder.Text = "&Bladeren..."
        '
        'usrTxtDlgFolder
        '
        Me.usrTxtDlgFolder.AcceptsReturn = True
        Me.usrTxtDlgFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usrTxtDlgFolder.AutoSize = False
        Me.usrTxtDlgFolder.BackColor = System.Drawing.SystemColors.Window
        Me.usrTxtDlgFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.usrTxtDlgFolder.Enabled = False
        Me.usrTxtDlgFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.usrTxtDlgFolder.Location = New System.Drawing.Point(56, 4)
        Me.usrTxtDlgFolder.MaxLength = 0
        Me.usrTxtDlgFolder.Name = "usrTxtDlgFolder"
        Me.usrTxtDlgFolder.ReadOnly = True
        Me.usrTxtDlgFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.usrTxtDlgFolder.Size = New System.Drawing.Size(408, 19)
        Me.usrTxtDlgFolder.TabIndex = 1
        Me.usrTxtDlgFolder.Text = ""
        '
        'lblDlgFolderLabel
        '
        Me.lblDlgFolderLabel.AutoSize = True
        Me.lblDlgFolderLabel.BackColor = System.Drawing.SystemColors.Control
        Me.lblDlgFolderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDlgFolderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDlgFolderLabel.Location = New System.Drawing.Point(17, 6)
        Me.lblDlgFolderLabel.Name = "lblDlgFolderLabel"
        Me.lblDlgFolderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDlgFolderLabel.Size = New System.Drawing.Size(29, 13)
        Me.lblDlgFolderLabel.TabIndex = 0
        Me.lblDlgFolderLabel.Text = "Map:"
        Me.lblDlgFolderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'usrDlgFolder
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.usrBtnDlgFolder, Me.usrTxtDlgFolder, Me.lblDlgFolderLabel})
        Me.Name = "usrDlgFolder"
        Me.Size = New System.Drawing.Size(560, 32)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
