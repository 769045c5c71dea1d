' Holds the general settings for an RDC request as plain string properties exposed to COM, with
' every field starting as an empty string. clsRdcWwWijzigenWachtwoord.mtdWwWijzigenWachtwoord
' copies RDCNUMMER, REFERENTIE, WACHTWOORD1 and WACHTWOORD2 from it into the request header.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<ComClass(clsRdcXmlAlgemeen.ClassId, clsRdcXmlAlgemeen.InterfaceId, clsRdcXmlAlgemeen.EventsId)> _
Public Class clsRdcXmlAlgemeen

#Region "COM-Registration-Related items"

    ' These three constants must be created for each class that is marked with
    ' the Microsoft.VisualBasic.ComClass attribute.  There must be three
    ' unique GUIDs provided.

    Public Const ClassId As String = "DBFE6E04-5B64-4258-A044-3D4C0EEC6E55"
    ''' <summary>
    ''' Changing any of these GUIDs gives the COM type a new identity, so clients registered against
    ''' the old values no longer bind to it.
    ''' </summary>
    Public Const InterfaceId As String = "554764DB-A962-406C-9633-CF97833BDA11"
    Public Const EventsId As String = "85C03620-5159-49EA-9C99-1874C9958293"

#End Region

#Region "Attributes"
    Dim varRdcUsername As String = ""
    Dim varRdcPassword As String = ""

    Dim varRDCNUMMER As String = ""
    Dim varWACHTWOORD1 As String = ""
    Dim varWACHTWOORD2 As String = ""
    Dim varREFERENTIE As String = ""
    Dim varTargetUrl As String = ""
    Dim varCertificateSerialCode As String = ""

#End Region

#Region "Properties"

    ''' <summary>
    ''' prpTargetUrl and prpCertificateSerialCode skip the assignment when the value is equal by VB
    ''' string comparison, where Nothing equals "". Assigning Nothing to an empty field therefore
    ''' keeps "".
    ''' </summary>
    Public Property prpTargetUrl() As String
        Get
            Return varTargetUrl
        End Get
        Set(ByVal value As String)

            If varTargetUrl = value Then
                Exit Property
            End If

            varTargetUrl = value

        End Set
    End Property
    ''' <summary>
    ''' This setter and the ones for the username, both passwords, the reference and the RDC number
    ''' assign unconditionally. Nothing is stored as given and can reach the request header.
    ''' </summary>
    Public Property prpRdcPassword() As String
        Get
            Return varRdcPassword
        End Get
        Set(ByVal value As String)


            varRdcPassword = value


        End Set
    End Property

    Public Property prpRdcUsername() As String
        Get
            Return varRdcUsername
        End Get
        Set(ByVal value As String)


            varRdcUsername = value


        End Set
    End Property

    Public Property prpWACHTWOORD1() As String
        Get
            Return varWACHTWOORD1
        End Get
        Set(ByVal value As String)

            varWACHTWOORD1 = value

        End Set
    End Property

    Public Property prpWACHTWOORD2() As String
        Get
            Return varWACHTWOORD2
        End Get
        Set(ByVal value As String)

            varWACHTWOORD2 = value

        End Set
    End Property

    Public Property prpREFERENTIE() As String
        Get
            Return varREFERENTIE
        End Get
        Set(ByVal value As String)

            varREFERENTIE = value

        End Set
    End Property

    Public Property prpRDCNUMMER() As String
        Get
            Return varRDCNUMMER
        End Get
        Set(ByVal value As String)

            varRDCNUMMER = value

        End Set
    End Property

    Public Property prpCertificateSerialCode() As String
        Get
            Return varCertificateSerialCode
        End Get
        Set(ByVal value As String)

            If varCertificateSerialCode = value Then
                Exit Property
            End If

            varCertificateSerialCode = value

        End Set
    End Property
#End Region

End Class
