Partial Class frmLvwFileName
    Inherits System.Windows.Forms.Form

    Friend WithEvents usrLblNaamOud As usrLbl
    Friend WithEvents usrLblNaam As usrLbl
    Friend WithEvents usrLblNaamNieuw As usrLbl
    Friend WithEvents usrTxtFileNaam As usrTxt
    Friend WithEvents usrBtnOk As usrBtn
    Friend WithEvents usrBtnAnnuleren As usrBtn

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLvwFileName))
        Me.usrLblNaamOud = New usrLbl
        Me.usrBtnOk = New usrBtn
        Me.usrBtnAnnuleren = New usrBtn()
        Me.usrTxtFileNaam = New usrTxt()
        Me.usrLblNaam = New usrLbl()
        Me.usrLblNaamNieuw = New usrLbl()
        Me.SuspendLayout()
        '
        'usrLblNaamOud
        '
        Me.usrLblNaamOud.Location = New System.Drawing.Point(104, 15)
        Me.usrLblNaamOud.Name = "usrLblNaamOud"
        Me.usrLblNaamOud.Size = New System.Drawing.Size(368, 41)
        Me.usrLblNaamOud.TabIndex = 1
        Me.usrLblNaamOud.Text = "....."
        '
        'usrBtnOk
        '
        Me.usrBtnOk.Location = New System.Drawing.Point(367, 106)
        Me.usrBtnOk.Name = "usrBtnOk"
        Me.usrBtnOk.Size = New System.Drawing.Size(104, 27)
        Me.usrBtnOk.TabIndex = 5
        Me.usrBtnOk.Text = "&Ok"
        '
        'usrBtnAnnuleren
        '
        Me.usrBtnAnnuleren.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.usrBtnAnnuleren.Location = New System.Drawing.Point(251, 106)
        Me.usrBtnAnnuleren.Name = "usrBtnAnnuleren"
        Me.usrBtnAnnuleren.Size = New System.Drawing.Size(104, 27)
        Me.usrBtnAnnuleren.TabIndex = 4
        Me.usrBtnAnnuleren.Text = "Ann&uleren"
        '
        'usrTxtFileNaam
        '
        Me.usrTxtFileNaam.Location = New System.Drawing.Point(104, 68)
        Me.usrTxtFileNaam.Name = "usrTxtFileNaam"
        Me.usrTxtFileNaam.Size = New System.Drawing.Size(368, 20)
        Me.usrTxtFileNaam.TabIndex = 3
        Me.usrTxtFileNaam.Text = ""
        '
        'usrLblNaam
        '
        Me.usrLblNaam.AutoSize = True
        Me.usrLblNaam.Location = New System.Drawing.Point(8, 15)
        Me.usrLblNaam.Name = "usrLblNaam"
        Me.usrLblNaam.Size = New System.Drawing.Size(77, 16)
        Me.usrLblNaam.TabIndex = 0
        Me.usrLblNaam.Text = "Huidige naam:"
        Me.usrLblNaam.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'usrLblNaamNieuw
        '
        Me.usrLblNaamNieuw.AutoSize = True
        Me.usrLblNaamNieuw.Location = New System.Drawing.Point(8, 76)
        Me.usrLblNaamNieuw.Name = "usrLblNaamNieuw"
        Me.usrLblNaamNieuw.Size = New System.Drawing.Size(77, 16)
        Me.usrLblNaamNieuw.TabIndex = 2
        Me.usrLblNaamNieuw.Text = "Nieuwe naam:"
        Me.usrLblNaamNieuw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmLvwFileName
        '
        Me.AcceptButton = Me.usrBtnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.usrBtnAnnuleren
        Me.ClientSize = New System.Drawing.Size(490, 151)
        Me.Controls.Add(Me.usrLblNaamOud)
        Me.Controls.Add(Me.usrBtnOk)
        Me.Controls.Add(Me.usrBtnAnnuleren)
        Me.Controls.Add(Me.usrTxtFileNaam)
        Me.Controls.Add(Me.usrLblNaam)
        Me.Controls.Add(Me.usrLblNaamNieuw)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = clsMtdConstants.prpFendavelIcon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLvwFileName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Wijzigen bestandsnaam"
        Me.ResumeLayout(False)

    End Sub

End Class
