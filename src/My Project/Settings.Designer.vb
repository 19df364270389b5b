Option Strict On
Option Explicit On

Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property
        
        ''' <summary>
        ''' The database file beside the program, in SQL Server Compact's form; the stand-in in
        ''' stubs/ opens it as an SQLite file.
        ''' </summary>
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=|DataDirectory|\LanraRenDB.sdf")>  _
        Public ReadOnly Property LanraRenDBConnectionString() As String
            Get
                Return CType(Me("LanraRenDBConnectionString"),String)
            End Get
        End Property
        
        ''' <summary>
        ''' The place whose sunset and sunrise set the overnight dark hours: latitude and longitude
        ''' in degrees (east positive), and its clock's offset from UTC in hours.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("-26.2")>  _
        Public Property DarkHoursLocationLat() As Decimal
            Get
                Return CType(Me("DarkHoursLocationLat"),Decimal)
            End Get
            Set
                Me("DarkHoursLocationLat") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("28.0")>  _
        Public Property DarkHoursLocationLong() As Decimal
            Get
                Return CType(Me("DarkHoursLocationLong"),Decimal)
            End Get
            Set
                Me("DarkHoursLocationLong") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property UTCadjustment() As Decimal
            Get
                Return CType(Me("UTCadjustment"),Decimal)
            End Get
            Set
                Me("UTCadjustment") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Minutes the loft stays open after sunset and opens before sunrise.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MinutesAfterSunset() As Integer
            Get
                Return CType(Me("MinutesAfterSunset"),Integer)
            End Get
            Set
                Me("MinutesAfterSunset") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MinutesBeforeSunrise() As Integer
            Get
                Return CType(Me("MinutesBeforeSunrise"),Integer)
            End Get
            Set
                Me("MinutesBeforeSunrise") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.VelriRel.My.MySettings
            Get
                Return Global.VelriRel.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
