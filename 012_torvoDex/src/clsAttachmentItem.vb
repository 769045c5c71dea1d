''' <summary>
''' Holds one attachment's data as plain read/write properties: a file name and an attachment name,
''' an integer ID and size, and three Boolean flags (prpToegevoegd, prpVerwijderd, prpGewijzigd). No
''' setter validates or links values, so nothing here updates a flag when another field changes, and
''' the flags can be set in any combination; callers do that bookkeeping themselves.
''' </summary>
Public Class clsAttachmentItem
    Private _prpFileName As String
    Private _prpAttachmentName As String
    Private _prpAttachmentID As Integer
    Private _prpFileSize As Integer
    ''' <summary>
    ''' All three flags start False on a new instance, and the string fields start as Nothing.
    ''' </summary>
    Private _prpToegevoegd As Boolean
    Private _prpVerwijderd As Boolean
    Private _prpGewijzigd As Boolean

    Property prpFileName() As String
        Set(ByVal Value As String)
            _prpFileName = Value
        End Set
        Get
            Return (_prpFileName)
        End Get
    End Property
    Property prpAttachmentName() As String
        Set(ByVal Value As String)
            _prpAttachmentName = Value
        End Set
        Get
            Return (_prpAttachmentName)
        End Get
    End Property
    Property prpAttachmentID() As Integer
        Set(ByVal Value As Integer)
            _prpAttachmentID = Value
        End Set
        Get
            Return (_prpAttachmentID)
        End Get
    End Property
    Property prpFileSize() As Integer
        Set(ByVal Value As Integer)
            _prpFileSize = Value
        End Set
        Get
            Return (_prpFileSize)
        End Get
    End Property
    Property prpToegevoegd() As Boolean
        Set(ByVal Value As Boolean)
            _prpToegevoegd = Value
        End Set
        Get
            Return (_prpToegevoegd)
        End Get
    End Property
    Property prpVerwijderd() As Boolean
        Set(ByVal Value As Boolean)
            _prpVerwijderd = Value
        End Set
        Get
            Return (_prpVerwijderd)
        End Get
    End Property
    Property prpGewijzigd() As Boolean
        Set(ByVal Value As Boolean)
            _prpGewijzigd = Value
        End Set
        Get
            Return (_prpGewijzigd)
        End Get
    End Property


End Class
