''' <summary>
''' Exception type for bank-import errors, such as a failed account-number check or an unexpected
''' currency; its constructors pass message, inner exception or serialization data to
''' System.Exception, and the parameterless one uses an empty message.
''' </summary>
<Global.System.Serializable()> _
Public Class clsExceptionBankieren
    Inherits System.Exception

#Region " Constructors "

    Public Sub New(ByVal parMessage As String, ByVal parInnerException As System.Exception)
        MyBase.New(parMessage, parInnerException)
    End Sub

    Public Sub New(ByVal parMessage As String)
        MyBase.New(parMessage)
    End Sub

    Public Sub New()
        MyBase.New(String.Empty)
    End Sub

    Protected Sub New(ByVal SerializationInfo As System.Runtime.Serialization.SerializationInfo, ByVal StreamingContext As System.Runtime.Serialization.StreamingContext)
        MyBase.New(SerializationInfo, StreamingContext)
    End Sub

#End Region

End Class
