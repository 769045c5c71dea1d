' Modal, COM-visible dialog for editing one message text and its attachments. mtdShowDialog loads
' the text, clears the change flags and returns whether the user committed changes. Saving happens
' either through btnOpslaan or by answering Yes to the prompt on closing. Attachment edits live in
' MailAttachmentsControl1; this form commits them and forwards its request to open a stored
' attachment.
Imports brilariaControls1000
Imports brilariaMethods1000

<ComClass(EmailBerichtTekstMetBijlageForm.ClassId, EmailBerichtTekstMetBijlageForm.InterfaceId, EmailBerichtTekstMetBijlageForm.EventsId)> _
Public Class EmailBerichtTekstMetBijlageForm

#Region "COM GUIDs"
    ''' <summary>
    ''' These GUIDs fix the class, interface and event identities seen by COM clients; changing them
    ''' breaks clients registered against the old values.
    ''' </summary>
    Public Const ClassId As String = "1A965EDB-EF76-4820-9B4D-B97FE9F4F7FB"
    Public Const InterfaceId As String = "D5FEC5F6-16B9-45E1-ACA1-EFD29A5A8465"
    Public Const EventsId As String = "0D45B093-1090-40F8-8ED6-A214E1D92744"
#End Region

    ''' <summary>
    ''' True only after the user has committed changes during the current mtdShowDialog call.
    ''' </summary>
    Dim varResult As Boolean = False
    Dim varIsGewijzigd As Boolean

    Private varBerichtTypeNaam As String
    Public Property prpBerichtTypeNaam() As String
        Get
            Return varBerichtTypeNaam
        End Get
        Set(ByVal value As String)
            varBerichtTypeNaam = value
            Label1.Text = value
        End Set
    End Property

    Private varBerichtTekst As String
    Public Property prpBerichtTekst() As String
        Get
            Return varBerichtTekst
        End Get
        Set(ByVal value As String)
            varBerichtTekst = value
            ' Setting the text box raises TextChanged, which marks the form as changed.
            TextBox1.Text = value
        End Set
    End Property

    Public Function mtdShowDialog(ByVal parBerichtTypeNaam As String, ByVal parBerichtTeskt As String) As Boolean
        prpBerichtTypeNaam = parBerichtTypeNaam
        prpBerichtTekst = parBerichtTeskt
        ' Reset after the properties are set, because loading TextBox1 has just flagged the form
        ' as changed.
        varIsGewijzigd = False
        varResult = False
        Me.ShowDialog()
        mtdShowDialog = varResult
    End Function

    Private Sub btnOpslaan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpslaan.Click
        ' Clears both change flags after committing, so that a later FormClosing check has nothing
        ' to ask about.
        prpBerichtTekst = TextBox1.Text
        MailAttachmentsControl1.mtdCheckForChanges()
        varResult = True
        varIsGewijzigd = False
        MailAttachmentsControl1.prpIsGewijzigd = False
        Me.Hide()
    End Sub

    Private Sub btnAnnuleren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnnuleren.Click
        ' Discards the edit: varResult keeps the False set by mtdShowDialog, and prpBerichtTekst
        ' keeps its loaded value.
        varIsGewijzigd = False
        MailAttachmentsControl1.prpIsGewijzigd = False
        Me.Hide()
    End Sub

    Public Sub mtdAddAttachmentInDatabase(ByVal parAttachmentDatabaseID As Integer, ByVal parPathFileName As String, ByVal parDisplayFileName As String, ByVal parFileSize As Integer)
        MailAttachmentsControl1.mtdAddAttachmentInDatabase(parAttachmentDatabaseID, parPathFileName, parDisplayFileName, parFileSize)
    End Sub

    Public ReadOnly Property prpAttachmentItems() As clsAttachmentItem()
        Get
            ' Returns a new array built from the control's current list each time it is read.
            Return MailAttachmentsControl1.mtdGetAttachmetItemList.ToArray
        End Get
    End Property

    Public Event evtOpenDatabaseAttachment(ByVal parAttachmetID As Integer, ByRef parAttachmentFile As String)
    ''' <summary>
    ''' parAttachmentFile is ByRef so that a handler of the forwarded event can supply the file path
    ''' back to the control.
    ''' </summary>
    Private Sub MailAttachmentsControl1_evtOpenDatabaseAttachment(ByVal parAttachmetID As Integer, ByRef parAttachmentFile As String) Handles MailAttachmentsControl1.evtOpenDatabaseAttachment
        RaiseEvent evtOpenDatabaseAttachment(parAttachmetID, parAttachmentFile)
    End Sub

    Private Sub EmailBerichtTekstMetBijlageForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Answering No leaves varResult unchanged, and in either case the close goes ahead.
        If varIsGewijzigd = True OrElse MailAttachmentsControl1.prpIsGewijzigd = True Then
            If MsgBox("Wilt u de wijzigingen opslaan?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "FendaVel") = MsgBoxResult.Yes Then
                prpBerichtTekst = TextBox1.Text
                MailAttachmentsControl1.mtdCheckForChanges()
                varResult = True
            End If
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Fires on every change, including text loaded by prpBerichtTekst.
        varIsGewijzigd = True
    End Sub
End Class
