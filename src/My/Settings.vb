' Exposes the program's database connection strings as typed, read-only properties backed by the
' .NET application settings system. One shared, synchronized MySettings instance is created when
' the class is first used and handed out through Default, and the My.Settings property in the
' module below returns that same instance. Each getter looks up its value by name through the base
' class indexer, which reads the application configuration and falls back to the value in the
' property's DefaultSettingValue attribute. Option Strict is on, so every getter must convert the
' Object returned by the indexer to String explicitly.
Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        ''' <summary>
        ''' Built once by the shared initializer. Synchronized wraps the new instance so that access
        ''' to it from several threads is serialized, and the CType is needed because Synchronized
        ''' returns the base type.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                ' Every caller shares this one object, and no call creates a new instance.
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' Because the setting is application-scoped with the ConnectionString special setting, its
        ''' value can come from the connection strings section of the configuration file, and with
        ''' no setter it cannot be changed and saved at run time. The default value is split across
        ''' two literals joined with &amp;, which form one string, so the break inside a key name is
        ''' harmless.
        ''' </summary>
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-host.example;Initial Catalog=Aggregation;Persist Security Info=True;U"& _ 
            "ser ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString1() As String
            Get
                ' The key must match the property name exactly. If a rename leaves them out of
                ' step, the indexer throws SettingsPropertyNotFoundException instead of returning
                ' Nothing.
                Return CType(Me("AggregationConnectionString1"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' Uses the same lookup as the other connection strings and differs only in its key and
        ''' default value.
        ''' </summary>
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-host.example;Initial Catalog=Aggregation;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString2() As String
            Get
                ' Converts the Object from the indexer to String, as Option Strict requires.
                Return CType(Me("AggregationConnectionString2"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=www.db-web.example;Initial Catalog=Aggregation;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString3() As String
            Get
                ' Reads the key that matches this property's name.
                Return CType(Me("AggregationConnectionString3"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=www.db-main.example;Initial Catalog=Aggregation;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString4() As String
            Get
                ' Reads the key that matches this property's name.
                Return CType(Me("AggregationConnectionString4"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=www.db-main.example;Initial Catalog=Aggregation;Persist Security Inf"& _ 
            "o=True;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString5() As String
            Get
                ' Reads the key that matches this property's name.
                Return CType(Me("AggregationConnectionString5"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This key has no numeric suffix, so code that reads AggregationConnectionString gets this
        ''' entry and not AggregationConnectionString1.
        ''' </summary>
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=www.db-main.example;Initial Catalog=Aggregation;User ID=dbuser;Password="& _ 
            "<password>"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString() As String
            Get
                ' Reads the unsuffixed key.
                Return CType(Me("AggregationConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10\MSSQLSERVER2012;Initial Catalog=Aggregation;User ID=dbuser"& _ 
            ""),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString6() As String
            Get
                ' Reads the key that matches this property's name.
                Return CType(Me("AggregationConnectionString6"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' This is the only entry whose default value names a catalog other than Aggregation.
        ''' </summary>
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10\MSSQLSERVER2012;Initial Catalog=CPTest;Persist Security "& _ 
            "Info=True;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property CPTestConnectionString() As String
            Get
                ' Reads the key that matches this property's name.
                Return CType(Me("CPTestConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Data Source=203.0.113.10\MSSQLSERVER2012;Initial Catalog=Aggregation;Persist Secu"& _ 
            "rity Info=True;User ID=dbuser"),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property AggregationConnectionString7() As String
            Get
                ' Any new connection string needs its own property whose indexer key matches its
                ' name.
                Return CType(Me("AggregationConnectionString7"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    ''' <summary>
    ''' HideModuleName lets callers write My.Settings without qualifying it with the module name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.Aggregation.Linq.My.MySettings
            Get
                ' Returns the shared synchronized instance, so My.Settings and MySettings.Default
                ' are the same object.
                Return Global.Aggregation.Linq.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
