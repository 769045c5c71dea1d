Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Answer header and message types of the RDC DVS service that Reference.vb names.
Namespace nl.rdc.diensten.dvs

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:dvsserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class AlgemeneGegevensAntwoord
        
        ''' <summary>
        ''' Backing store for RDCNUMMER; XmlSerializer reads and writes the public property, so this
        ''' private name never reaches the XML.
        ''' </summary>
        Private rDCNUMMERField As String
        
        Private rEFERENTIEField As String
        
        ''' <summary>
        ''' With no XmlElement attribute the element name is the property name exactly, in upper
        ''' case; renaming the property renames the element and the service's element no longer
        ''' matches.
        ''' </summary>
        Public Property RDCNUMMER() As String
            Get
                Return Me.rDCNUMMERField
            End Get
            Set
                Me.rDCNUMMERField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared after RDCNUMMER, so it is written second; XmlSerializer follows property
        ''' declaration order.
        ''' </summary>
        Public Property REFERENTIE() As String
            Get
                Return Me.rEFERENTIEField
            End Get
            Set
                Me.rEFERENTIEField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:dvsserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class MeldingtextAntwoord
        
        ''' <summary>
        ''' Single text holder; Nothing leaves the element out when written, and an absent element
        ''' leaves it Nothing when read.
        ''' </summary>
        Private mELDINGTEXTField As String
        
        ''' <summary>
        ''' As in the header class, the element is named MELDINGTEXT exactly as the property.
        ''' </summary>
        Public Property MELDINGTEXT() As String
            Get
                Return Me.mELDINGTEXTField
            End Get
            Set
                Me.mELDINGTEXTField = value
            End Set
        End Property
    End Class

End Namespace
