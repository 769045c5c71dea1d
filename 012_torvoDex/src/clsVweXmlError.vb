' Describes one error as a COM-visible record with the same shape as clsRdcXmlError, but without
' an RDW message and with a shorter category enum. Number, message and category come from the
' constructor, while code, actor and detail come from properties. The overloaded = and <> compare
' by value on number, message and category only.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<ComClass(clsVweXmlError.ClassId, clsVweXmlError.InterfaceId, clsVweXmlError.EventsId)> _
Public Class clsVweXmlError

#Region "COM-Registration-Related items"

    ' These three constants must be created for each class that is marked with
    ' the Microsoft.VisualBasic.ComClass attribute.  There must be three
    ' unique GUIDs provided.

    Public Const ClassId As String = "CAC3EB7D-F7C2-44FF-8FD5-C3559337E1DA"
    Public Const InterfaceId As String = "26B8FCB0-3C30-4B07-BD22-D523B910E382"
    Public Const EventsId As String = "F3AABD9C-4635-45FD-8754-F1FDB195C482"

#End Region

#Region "Error Properties"

    Dim varErrorNumber As Integer
    Dim varCode As String = ""
    Dim varErrorMessage As String = ""
    Dim varErrorCat As enmErrorCatagorys
    Dim varActor As String = ""
    Dim varDetail As String = ""

    ''' <summary>
    ''' A default instance has number 0, empty strings and category encErrCatNone.
    ''' </summary>
    Sub New()

    End Sub

    Sub New(ByVal parErrorNumber As Integer, ByVal parErrorMessage As String, ByVal parErrorCategory As enmErrorCatagorys)
        Me.varErrorNumber = parErrorNumber
        Me.varErrorMessage = parErrorMessage
        Me.varErrorCat = parErrorCategory
    End Sub

#End Region

#Region "Operators"

    ''' <summary>
    ''' Defined as the negation of =, since VB requires the pair to be overloaded together.
    ''' </summary>
    Public Overloads Shared Operator <>(ByVal left As clsVweXmlError, ByVal right As clsVweXmlError) As Boolean
        Return Not (left = right)
    End Operator

    ''' <summary>
    ''' Two Nothing operands compare equal and one Nothing operand compares unequal. For example,
    ''' (2, "x", encErrCatFatal) equals another (2, "x", encErrCatFatal) whatever their code, actor
    ''' or detail.
    ''' </summary>
    Public Overloads Shared Operator =(ByVal left As clsVweXmlError, ByVal right As clsVweXmlError) As Boolean
        If CObj(left) Is Nothing Then
            Return CObj(right) Is Nothing
        ElseIf CObj(right) Is Nothing Then
            Return False
        End If
        ' The message comparison uses VB string rules, so a message of Nothing matches an empty
        ' one; And evaluates all three comparisons.
        Return (left.varErrorNumber = right.varErrorNumber) And (left.varErrorMessage = right.varErrorMessage) And (left.varErrorCat = right.varErrorCat)
    End Operator

#End Region

#Region "Error Properties"

    Public Property prpCode() As String
        Get
            Return varCode
        End Get
        Set(ByVal value As String)

            ' Each setter in this class skips the assignment on an equal value, so assigning
            ' Nothing to a field holding "" leaves "" in place.
            If varCode = value Then
                Exit Property
            End If

            varCode = value

        End Set
    End Property

    Public Property prpErrorNumber() As Integer
        Get
            Return varErrorNumber
        End Get
        Set(ByVal value As Integer)

            If varErrorNumber = value Then
                Exit Property
            End If

            varErrorNumber = value

        End Set
    End Property

    Public Property prpErrorMessage() As String
        Get
            Return varErrorMessage
        End Get
        Set(ByVal value As String)

            If varErrorMessage = value Then
                Exit Property
            End If

            varErrorMessage = value

        End Set
    End Property

    Public Property prpErrorCat() As enmErrorCatagorys
        Get
            Return varErrorCat
        End Get
        Set(ByVal value As enmErrorCatagorys)

            If varErrorCat = value Then
                Exit Property
            End If

            varErrorCat = value

        End Set
    End Property

    Public Property prpActor() As String
        Get
            Return varActor
        End Get
        Set(ByVal value As String)

            If varActor = value Then
                Exit Property
            End If

            varActor = value

        End Set
    End Property

    Public Property prpDetail() As String
        Get
            Return varDetail
        End Get
        Set(ByVal value As String)

            If varDetail = value Then
                Exit Property
            End If

            varDetail = value

        End Set
    End Property

#End Region

#Region "Enums"

    ''' <summary>
    ''' Here 3 is communication, while in clsRdcXmlError 3 is RDC server, so integer category values
    ''' from one class do not carry over to the other.
    ''' </summary>
    Public Enum enmErrorCatagorys As Integer
        encErrCatNone = 0
        encErrCatIgnorable = 1
        encErrCatFatal = 2
        encErrCatCommunicatie = 3
    End Enum

#End Region

End Class
