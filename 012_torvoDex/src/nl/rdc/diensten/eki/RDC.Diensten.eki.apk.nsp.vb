Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace nl.rdc.diensten.eki
	
    ''' <summary>
    ''' This delegate has no ComVisible(False) attribute, unlike the other service delegates, so its
    ''' COM visibility follows the assembly default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>
    Public Delegate Sub opvragenAPKrapportCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenAPKrapportCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.3082"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://nsp.rdc.nl/RDC")> _
    Public Enum SoortErkenningKeuringsinstantie
        
        '''<remarks/>
        AL
        
        '''<remarks/>
        AZ
        
        '''<remarks/>
        TA
        
        '''<remarks/>
        SB
        
        '''<remarks/>
        LP
    End Enum
    
    
End Namespace
