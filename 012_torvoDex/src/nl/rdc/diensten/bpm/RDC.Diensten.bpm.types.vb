Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' The EventArgs that the BPM completion delegate names; this folder holds no proxy, so the
' result stays an Object.
Namespace nl.rdc.diensten.bpm

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Runtime.InteropServices.ComVisibleAttribute(false)>  _
    Public Class BPMCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array of the finished call; Result reads only its first slot, and nothing
        ''' else in the class touches it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Exception, cancellation flag and user state go to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState; only the result array is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws first: a TargetInvocationException wrapping Error if the call failed, an
                ' InvalidOperationException if it was cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class

End Namespace
