Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "11.0.0.0")>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' The licence server: its stand-in answers on this machine (README.md).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8089/WebServiceCYVINIX.asmx")>  _
        Public ReadOnly Property TD200_v2_4_ar_com_galleto_www_WebServiceCYVINIX() As String
            Get
                Return CType(Me("TD200_v2_4_ar_com_galleto_www_WebServiceCYVINIX"), String)
            End Get
        End Property

        ' The connectivity probe IsConnectionAvailable asks: its stand-in answers on this machine (README.md).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8089/")>  _
        Public ReadOnly Property SondaConexion() As String
            Get
                Return CType(Me("SondaConexion"), String)
            End Get
        End Property

        ' The date page fechainternet reads, the country following it: its stand-in answers on this machine (README.md).
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8089/")>  _
        Public ReadOnly Property PaginaFecha() As String
            Get
                Return CType(Me("PaginaFecha"), String)
            End Get
        End Property
    End Class
End Namespace
