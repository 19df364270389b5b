' Holds the program's per-user settings and gives them typed names. Each property reads and writes
' one value through the base settings indexer, using a string key equal to its own name. The
' settings system supplies the default from the attribute when the user has no stored value. One
' shared, thread-synchronized instance is reached through Default. Changes stay in memory until
' Save on the base class is called.
Option Strict On
Option Explicit On

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")>  _
Friend NotInheritable Class Settings1
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    ''' <summary>
    ''' Synchronized wraps the instance so that calls from several threads are serialized. The CType
    ''' is required because Synchronized returns the base type, and Option Strict forbids implicit
    ''' narrowing.
    ''' </summary>
    Private Shared defaultInstance As Settings1 = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings1()),Settings1)
    
    ''' <summary>
    ''' Every caller gets this one shared instance, so a value set in one place is seen everywhere
    ''' else.
    ''' </summary>
    Public Shared ReadOnly Property [Default]() As Settings1
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("COM1")>  _
    Public Property ComPort() As String
        Get
            ' The indexer returns Object, so the value is cast back to String. The key must match
            ' the property name exactly, or the lookup fails at run time.
            Return CType(Me("ComPort"),String)
        End Get
        Set
            ' Setting through the indexer updates only the in-memory value. It reaches the user's
            ' settings store only after Save is called.
            Me("ComPort") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
    Public Property DisplayInterval() As Integer
        Get
            ' The default text "15" is converted to Integer by the settings system before it is
            ' unboxed here.
            Return CType(Me("DisplayInterval"),Integer)
        End Get
        Set
            ' No range check is made, so any Integer, including zero or a negative value, is
            ' accepted.
            Me("DisplayInterval") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("30")>  _
    Public Property DisplayMax() As Integer
        Get
            ' The default is 30 when no user value is stored.
            Return CType(Me("DisplayMax"),Integer)
        End Get
        Set
            Me("DisplayMax") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Not Set")>  _
    Public Property ScreenResolution() As String
        Get
            ' Until the user stores a value, this returns the literal default text "Not Set".
            Return CType(Me("ScreenResolution"),String)
        End Get
        Set
            Me("ScreenResolution") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
    Public Property VerticalPosition() As Integer
        Get
            ' The default is 0.
            Return CType(Me("VerticalPosition"),Integer)
        End Get
        Set
            Me("VerticalPosition") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
    Public Property BirdsPerGrouping() As Integer
        Get
            ' The default is 4, converted from the attribute text like the other Integer settings.
            Return CType(Me("BirdsPerGrouping"),Integer)
        End Get
        Set
            Me("BirdsPerGrouping") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property OdraBody() As String
        Get
            ' The key string "OdraBody" must stay identical to the property name.
            Return CType(Me("OdraBody"),String)
        End Get
        Set
            Me("OdraBody") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property EnableToOutstanding() As Boolean
        Get
            ' The attribute text "False" is converted to Boolean for the default.
            Return CType(Me("EnableToOutstanding"),Boolean)
        End Get
        Set
            Me("EnableToOutstanding") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property enjoy() As Boolean
        Get
            ' The lower-case key "enjoy" must match the property name used here.
            Return CType(Me("enjoy"),Boolean)
        End Get
        Set
            Me("enjoy") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property RacePointNameIsNormalCase() As Boolean
        Get
            ' Like the other Boolean settings, this defaults to False.
            Return CType(Me("RacePointNameIsNormalCase"),Boolean)
        End Get
        Set
            Me("RacePointNameIsNormalCase") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property IncludeJuniors() As Boolean
        Get
            ' The default is False, and a changed value stays in memory until Save is called.
            Return CType(Me("IncludeJuniors"),Boolean)
        End Get
        Set
            Me("IncludeJuniors") = value
        End Set
    End Property
    
End Class
