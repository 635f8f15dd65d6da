Namespace My

    ''' <summary>
    ''' The library's settings. ClspRoMiSeForWeb_WSV6_Service is the HQ web service address that a
    ''' new Service starts with; a calling program changes it in the applicationSettings section
    ''' ClspRoMiSeForWeb.WSV6.My.MySettings of its .config file.
    ''' </summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8080/Service.asmx")>  _
        Public ReadOnly Property ClspRoMiSeForWeb_WSV6_Service() As String
            Get
                Return CType(Me("ClspRoMiSeForWeb_WSV6_Service"),String)
            End Get
        End Property
    End Class
End Namespace
