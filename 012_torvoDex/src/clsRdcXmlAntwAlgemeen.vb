' Carries the RDC number and reference from the general data of a service answer.
' clsRdcWwWijzigenWachtwoord.prpAntwALGEMENEGEGEVENS builds a new instance on each read and copies
' both values back on write.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<ComClass(clsRdcXmlAntwAlgemeen.ClassId, clsRdcXmlAntwAlgemeen.InterfaceId, _
   clsRdcXmlAntwAlgemeen.EventsId)> _
Public Class clsRdcXmlAntwAlgemeen

#Region "COM-Registration-Related items"

    ' These three constants must be created for each class that is marked with
    ' the Microsoft.VisualBasic.ComClass attribute.  There must be three
    ' unique GUIDs provided.

    Public Const ClassId As String = "6DA9EF31-677D-46E1-8451-0F0168066066"
    Public Const InterfaceId As String = "D7A1B187-83A9-4824-ABC6-87B65F280F53"
    Public Const EventsId As String = "E0BFB0EE-6A3D-447D-93CF-B9E2A124CD69"

#End Region

#Region "Properties"

    Private varRDCNUMMER As String = ""
    Private varREFERENTIE As String = ""

#End Region

    ''' <summary>
    ''' Leaves both values as empty strings; used when no answer has been received.
    ''' </summary>
    Public Sub New()


    End Sub

    ''' <summary>
    ''' Assigns directly without the setters' equality test, so Nothing arguments are stored as
    ''' Nothing rather than kept as "".
    ''' </summary>
    Public Sub New(ByVal parDRCNummer As String, ByVal parReferentie As String)
        varRDCNUMMER = parDRCNummer
        varREFERENTIE = parReferentie
    End Sub

    Public Property prpRDCNUMMER() As String
        Get
            Return varRDCNUMMER
        End Get
        Set(ByVal value As String)

            ' An equal value, with Nothing counted equal to "", leaves the field untouched.
            If varRDCNUMMER = value Then
                Exit Property
            End If

            varRDCNUMMER = value

        End Set
    End Property

    Public Property prpREFERENTIE() As String
        Get
            Return varREFERENTIE
        End Get
        Set(ByVal value As String)

            If varREFERENTIE = value Then
                Exit Property
            End If

            varREFERENTIE = value

        End Set
    End Property


End Class
