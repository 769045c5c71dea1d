' Describes one error as a COM-visible record. Number, message and category are set through the
' constructor; code, actor, detail and RDW message are set through properties. The overloaded =
' and <> compare by value on number, message and category only.
' clsRdcWwWijzigenWachtwoord.PrpRdcXmlError relies on that comparison to decide whether a new
' error replaces the stored one. clsRdcWwWijzigenWachtwoord creates instances with number 1 and
' category encErrCatFatal when the new password is missing or empty.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<ComClass(clsRdcXmlError.ClassId, clsRdcXmlError.InterfaceId, clsRdcXmlError.EventsId)> _
Public Class clsRdcXmlError

#Region "COM-Registration-Related items"

    ' These three constants must be created for each class that is marked with
    ' the Microsoft.VisualBasic.ComClass attribute.  There must be three
    ' unique GUIDs provided.

    Public Const ClassId As String = "BB78A92C-9D03-404E-9BC5-DA8CA2588665"
    Public Const InterfaceId As String = "C56E4797-169D-4478-8495-0929BF164B8F"
    Public Const EventsId As String = "7E84CE29-F920-46D2-8677-701E2768D288"

#End Region

#Region "Error Properties"

    Dim varErrorNumber As Integer
    Dim varCode As String = ""
    Dim varErrorMessage As String = ""
    Dim varErrorCat As enmErrorCatagorys
    Dim varActor As String = ""
    Dim varDetail As String = ""
    Dim varRDWMessage As String = ""

    ''' <summary>
    ''' A default instance has number 0, empty strings and category encErrCatNone, the enum's zero
    ''' value.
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
    ''' VB requires = and &lt;&gt; to be overloaded as a pair; this one just negates =.
    ''' </summary>
    Public Overloads Shared Operator <>(ByVal left As clsRdcXmlError, ByVal right As clsRdcXmlError) As Boolean
        Return Not (left = right)
    End Operator

    ''' <summary>
    ''' Two Nothing operands are equal and one Nothing operand is unequal. Otherwise code, actor,
    ''' detail and RDW message are ignored, so (1, "Er is geen nieuw wachtwoord opgegeven.",
    ''' encErrCatFatal) equals a copy with a different prpDetail.
    ''' </summary>
    Public Overloads Shared Operator =(ByVal left As clsRdcXmlError, ByVal right As clsRdcXmlError) As Boolean
        If CObj(left) Is Nothing Then
            Return CObj(right) Is Nothing
        ElseIf CObj(right) Is Nothing Then
            Return False
        End If
        ' And, not AndAlso, evaluates all three comparisons. The message comparison follows VB
        ' string rules, so Nothing and "" match.
        Return (left.varErrorNumber = right.varErrorNumber) And (left.varErrorMessage = right.varErrorMessage) And (left.varErrorCat = right.varErrorCat)
    End Operator

#End Region

#Region "Error Properties"

    Public Property prpCode() As String
        Get
            Return varCode
        End Get
        Set(ByVal value As String)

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

    ''' <summary>
    ''' Unlike the other setters, this one has no equality test and stores Nothing as given.
    ''' </summary>
    Public Property prpRDWMessage() As String
        Get
            Return varRDWMessage
        End Get
        Set(ByVal value As String)
            varRDWMessage = value
        End Set
    End Property

#End Region

#Region "Enums"

    ''' <summary>
    ''' Values 3 to 5 here mean RDC server, RDC gateway and communication, while in clsVweXmlError 3
    ''' means communication, so category numbers cannot be passed between the two classes as plain
    ''' integers.
    ''' </summary>
    Public Enum enmErrorCatagorys As Integer
        encErrCatNone = 0
        encErrCatIgnorable = 1
        encErrCatFatal = 2
        encErrCatRDCServer = 3
        encErrCatRDCGateway = 4
        encErrCatCommunicatie = 5
    End Enum

#End Region

End Class
