' Defines an XML reply message and the arguments passed when an asynchronous call finishes.
' DOCUMENTVERIFICATIESYSTEEMANTWOORD is a plain holder in the urn:dvsserver namespace: two nested
' reply blocks and four strings, each behind a get/set pair with no checks. The serializer fills
' it from the reply body. documentVerificatieSysteemCompletedEventArgs keeps the raw result array
' from the SOAP layer. It hands back item 0, typed as that reply, only after the base class
' confirms the call neither failed nor was cancelled.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace nl.rdc.diensten.dvs
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:dvsserver"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Partial Public Class DOCUMENTVERIFICATIESYSTEEMANTWOORD
        
        ''' <summary>
        ''' A nested block. When it is Nothing, the serializer writes no element for it, and a reply
        ''' that lacks the element leaves it Nothing.
        ''' </summary>
        Private aLGEMENEGEGEVENSField As AlgemeneGegevensAntwoord
        
        Private mELDINGField As MeldingtextAntwoord
        
        ''' <summary>
        ''' This string field and the three below it keep the wire text unchanged. No parsing,
        ''' trimming or format check happens in this class, so any format rule belongs to the code
        ''' that reads them.
        ''' </summary>
        Private rIJBEWIJSNUMMERField As String
        
        Private gEBOORTEDATUMField As String
        
        Private rIJBEWIJSGELDIGField As String
        
        Private kORTEMELDINGRDWField As String
        
        '''<remarks/>
        Public Property ALGEMENEGEGEVENS() As AlgemeneGegevensAntwoord
            Get
                Return Me.aLGEMENEGEGEVENSField
            End Get
            Set
                Me.aLGEMENEGEGEVENSField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MELDING() As MeldingtextAntwoord
            Get
                Return Me.mELDINGField
            End Get
            Set
                Me.mELDINGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RIJBEWIJSNUMMER() As String
            Get
                Return Me.rIJBEWIJSNUMMERField
            End Get
            Set
                Me.rIJBEWIJSNUMMERField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GEBOORTEDATUM() As String
            Get
                Return Me.gEBOORTEDATUMField
            End Get
            Set
                Me.gEBOORTEDATUMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RIJBEWIJSGELDIG() As String
            Get
                Return Me.rIJBEWIJSGELDIGField
            End Get
            Set
                Me.rIJBEWIJSGELDIGField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KORTEMELDINGRDW() As String
            Get
                Return Me.kORTEMELDINGRDWField
            End Get
            Set
                Me.kORTEMELDINGRDWField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Partial Class documentVerificatieSysteemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The object array handed over by the SOAP completion, where index 0 holds the operation's
        ''' return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly builds these arguments. It
        ''' passes error, cancel flag and user state to AsyncCompletedEventArgs and keeps the raw
        ''' array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DOCUMENTVERIFICATIESYSTEEMANTWOORD
            Get
                ' This throws before the array is touched. A failed call gives a
                ' TargetInvocationException wrapping Error, and a cancelled call gives an
                ' InvalidOperationException, so results is indexed only after success.
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException if item 0 is of another type, and a Nothing
                ' item yields Nothing.
                Return CType(Me.results(0),DOCUMENTVERIFICATIESYSTEEMANTWOORD)
            End Get
        End Property
    End Class
    
End Namespace
