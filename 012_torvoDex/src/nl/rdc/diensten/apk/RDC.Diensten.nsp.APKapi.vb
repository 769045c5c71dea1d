' Declares two XML-serializable enums in the urn:apkserver namespace and ten completion-handler
' delegates, one per operation name. Each delegate takes the sender and that operation's own
' CompletedEventArgs type. Because the types differ, a handler written for one operation cannot be
' attached to another operation's completion without a type mismatch. ComVisible(False) on every
' delegate keeps them out of any COM type library built from the assembly. The enums set no
' explicit values, so J and L are 0 and N and Z are 1.
Option Strict Off
Option Explicit On
Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace nl.rdc.diensten.apk
	
    ''' <summary>
    ''' XmlSerializer writes and reads these members by name, so the XML text is J or N. Renaming a
    ''' member changes what is sent and which incoming text can be parsed, and an unrecognised value
    ''' in incoming XML makes deserialization throw. LichtZwaar below works the same way with L and
    ''' Z. Its names differ from encLicht and encZwaar in enmLichtZwaar, so moving between the two
    ''' takes an explicit mapping or a cast by position; both place the light value at 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver")> _
    Public Enum BevestigingMelding
        
        '''<remarks/>
        J
        
        '''<remarks/>
        N
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.42"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:apkserver")> _
    Public Enum LichtZwaar
        
        '''<remarks/>
        L
        
        '''<remarks/>
        Z
    End Enum
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub aanvraagnietgezieneSteekproefCompletedEventHandler(ByVal sender As Object, ByVal e As aanvraagnietgezieneSteekproefCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub bevestigingSteekproefCompletedEventHandler(ByVal sender As Object, ByVal e As bevestigingSteekproefCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub meldenApkCompletedEventHandler(ByVal sender As Object, ByVal e As meldenApkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub opvragenKeuringsinstantieCompletedEventHandler(ByVal sender As Object, ByVal e As opvragenKeuringsinstantieCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub overzichtKeuringenCompletedEventHandler(ByVal sender As Object, ByVal e As overzichtKeuringenCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub raadplegenApkCompletedEventHandler(ByVal sender As Object, ByVal e As raadplegenApkCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub raadplegenRoetgegevensCompletedEventHandler(ByVal sender As Object, ByVal e As raadplegenRoetgegevensCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub raadplegenVoertuiggegevensCompletedEventHandler(ByVal sender As Object, ByVal e As raadplegenVoertuiggegevensCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub wijzigenPincodeCompletedEventHandler(ByVal sender As Object, ByVal e As wijzigenPincodeCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"), _
     System.Runtime.InteropServices.ComVisible(False)>
    Public Delegate Sub wijzigenadresgegevensKeurmeesterCompletedEventHandler(ByVal sender As Object, ByVal e As wijzigenadresgegevensKeurmeesterCompletedEventArgs)
    
End Namespace
