Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCBPMv1")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_rdc_diensten_bpm_ACCBPMv1() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_rdc_diensten_bpm_ACCBPMv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCDVSv1")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_rdc_diensten_dvs_ACCDVSv1() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_rdc_diensten_dvs_ACCDVSv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCORXv1")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_rdc_diensten_orx_ACCORXv1() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_rdc_diensten_orx_ACCORXv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCTVIv1")>  _
        Public ReadOnly Property brilariaSoapCommunicate_nl_rdc_diensten_tvi_ACCTVIv1() As String
            Get
                Return CType(Me("brilariaSoapCommunicate_nl_rdc_diensten_tvi_ACCTVIv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCWWv1")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_WebReference_ACCWWv1() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_WebReference_ACCWWv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsAPK/wsAPK.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsAPK() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsAPK"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsNAP/wsnap.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsNAP() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsNAP"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsORAD/wsORAD.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsORAD() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsORAD"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsORB/wsORB.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsORB() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_wsORB"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsOREH/wsOREH.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_xmlMode_OREH() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy_xmlMode_OREH"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsRV/wsRV.asmx")>  _
        Public ReadOnly Property brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy1_wsRV() As String
            Get
                Return CType(Me("brilariaSoapCommunicatie8_nl_vwe_acceptatie_xmlmode_easy1_wsRV"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://xmlmode.vwe.nl/wsTVI/wsTVI.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_diensten_tvi_wsTVI() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_diensten_tvi_wsTVI"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCBPMv1")>  _
        Public ReadOnly Property torvoDex_nl_rdc_diensten_bpm_ACCBPMv1() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_diensten_bpm_ACCBPMv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCDVSv1")>  _
        Public ReadOnly Property torvoDex_nl_rdc_diensten_dvs_ACCDVSv1() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_diensten_dvs_ACCDVSv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCORXv1")>  _
        Public ReadOnly Property torvoDex_nl_rdc_diensten_orx_ACCORXv1() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_diensten_orx_ACCORXv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://diensten.rdc.nl/wsgwsoaphttp1/soaphttpengine/urn%3Ardcwsgw%23ACCWWv1")>  _
        Public ReadOnly Property torvoDex_WebReference_ACCWWv1() As String
            Get
                Return CType(Me("torvoDex_WebReference_ACCWWv1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsAPK/wsAPK.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsAPK() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsAPK"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsNAP/wsnap.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsNAP() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsNAP"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsORAD/wsORAD.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORAD() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORAD"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsORB/wsORB.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORB() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy_wsORB"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsOREH/wsOREH.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy_xmlMode_OREH() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy_xmlMode_OREH"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsRV/wsRV.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_acceptatie_xmlmode_easy1_wsRV() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_acceptatie_xmlmode_easy1_wsRV"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://rdwservices.rdc.nl/eki/2.0")>  _
        Public ReadOnly Property torvoDex_nl_rdc_rdwservices_eki_EKI() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_rdwservices_eki_EKI"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://xmlmode-easy.vwe.nl/wsAPK/wsAPK.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_xmlmode_easy_wsAPK() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_xmlmode_easy_wsAPK"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://xmlmode-easy.vwe.nl/wsRV/wsRV.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_xmlmode_easy1_wsRV() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_xmlmode_easy1_wsRV"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://xmlmode-easy.vwe.nl/wsRV/wsRV.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_xmlmode_easyRV_wsRV() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_xmlmode_easyRV_wsRV"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://services.rdc.nl/voertuigscan/2.0")>  _
        Public ReadOnly Property torvoDex_nl_rdc_servicesVoertuigScan_VOERTUIGSCANSERVICE() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_servicesVoertuigScan_VOERTUIGSCANSERVICE"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://rdwservices.rdc.nl/eki/2.1/acc")>  _
        Public ReadOnly Property torvoDex_nl_rdc_rdwservicesEKIapk_EKI() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_rdwservicesEKIapk_EKI"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://rdwservices.rdc.nl/okr/2.1/acc")>  _
        Public ReadOnly Property torvoDex_nl_rdc_services_OKR() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_services_OKR"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://acceptatie-xmlmode-easy.vwe.nl/wsOKR/wsOKR.asmx")>  _
        Public ReadOnly Property torvoDex_nl_vwe_xmlmode_easy1_wsOKR() As String
            Get
                Return CType(Me("torvoDex_nl_vwe_xmlmode_easy1_wsOKR"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://rdwservices.rdc.nl/orx/2.1/acc")>  _
        Public ReadOnly Property torvoDex_nl_rdc_servicesOrx_ORX() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_servicesOrx_ORX"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://services.rdc.nl/nap/2.0/acc")>  _
        Public ReadOnly Property torvoDex_nl_rdc_servicesNAP_NAPFACADE() As String
            Get
                Return CType(Me("torvoDex_nl_rdc_servicesNAP_NAPFACADE"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.torvoDex.My.MySettings
            Get
                Return Global.torvoDex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
