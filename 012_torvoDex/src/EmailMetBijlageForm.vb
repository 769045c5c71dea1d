''' <summary>
''' The send dialog of ElektronischFactureren.MailFactuur: recipients, subject, message and
''' attachments are shown for editing and read back after OK.
''' </summary>
Public Class EmailMetBijlageForm

    Public Property prpAan() As String
        Get
            Return txtAan.Text
        End Get
        Set(ByVal value As String)
            txtAan.Text = value
        End Set
    End Property

    Public Property prpCc() As String
        Get
            Return txtCc.Text
        End Get
        Set(ByVal value As String)
            txtCc.Text = value
        End Set
    End Property

    Public Property prpOnderwerp() As String
        Get
            Return txtOnderwerp.Text
        End Get
        Set(ByVal value As String)
            txtOnderwerp.Text = value
        End Set
    End Property

    Public Property prpBericht() As String
        Get
            Return txtBericht.Text
        End Get
        Set(ByVal value As String)
            txtBericht.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The files that remain in the attachment list, read-only ones included.
    ''' </summary>
    Public ReadOnly Property prpAttachmentsList() As List(Of String)
        Get
            Return MailAttachmentsControl1.mtdGetAttachmetFileList()
        End Get
    End Property

    ''' <summary>
    ''' Adds an attachment the user cannot remove; a missing file throws FileNotFoundException.
    ''' </summary>
    Public Sub mtdReadonlyBijlageToevoegen(ByVal parFile As String)
        MailAttachmentsControl1.mtdAddReadonlyAttachment(parFile)
    End Sub

    ''' <summary>
    ''' Adds an attachment the user may remove; a missing file throws FileNotFoundException.
    ''' </summary>
    Public Sub mtdReadWriteBijlageToevoegen(ByVal parFile As String)
        MailAttachmentsControl1.mtdAddAttachment(parFile, MailAttachmentsControl.enmAttachmentType.encReadWrite)
    End Sub

End Class
