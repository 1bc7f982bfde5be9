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
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=devhost.example\SQLEXPRESS2014;Initial Catalog=SolvenexEnvironmentTest_Wo"& _ 
            "rk01;User ID=app_user;Connect Timeout=300")>  _
        Public ReadOnly Property SolvenexEnvironmentTestCS_Save() As String
            Get
                Return CType(Me("SolvenexEnvironmentTestCS_Save"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SolvenexEnvironmentTest")>  _
        Public Property DBName() As String
            Get
                Return CType(Me("DBName"),String)
            End Get
            Set
                Me("DBName") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("YOUR_PASSWORD")>  _
        Public Property DBPassword() As String
            Get
                Return CType(Me("DBPassword"),String)
            End Get
            Set
                Me("DBPassword") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("app_user")>  _
        Public Property DBUserID() As String
            Get
                Return CType(Me("DBUserID"),String)
            End Get
            Set
                Me("DBUserID") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("dbhost.example\SQLExpress")>  _
        Public Property DBServername() As String
            Get
                Return CType(Me("DBServername"),String)
            End Get
            Set
                Me("DBServername") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DBSecurityUseWindowAuth() As Boolean
            Get
                Return CType(Me("DBSecurityUseWindowAuth"),Boolean)
            End Get
            Set
                Me("DBSecurityUseWindowAuth") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("172.16.0.3")>  _
        Public Property ChipWorkxIPAddr() As String
            Get
                Return CType(Me("ChipWorkxIPAddr"),String)
            End Get
            Set
                Me("ChipWorkxIPAddr") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SQLConnectionString() As String
            Get
                Return CType(Me("SQLConnectionString"),String)
            End Get
            Set
                Me("SQLConnectionString") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=devhost.example\SQLEXPRESS2014;Initial Catalog=SolvenexEnvironmentTest_Wo"& _ 
            "rk01;User ID=app_user;Password=YOUR_PASSWORD;Connection Timeout = 300"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property SolvenexEnvironmentTestCS() As String
            Get
                Return CType(Me("SolvenexEnvironmentTestCS"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=devhost.example\SQLEXPRESS2014;Initial Catalog=SolvenexEnvironmentTest_Wo"& _ 
            "rk01;Persist Security Info=True;User ID=app_user;Password=YOUR_PASSWORD;Connection Timeo"& _ 
            "ut = 300"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property SolvenexEnvironmentTestConnectionString_NAPEX() As String
            Get
                Return CType(Me("SolvenexEnvironmentTestConnectionString_NAPEX"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property HeatOutputPin() As Integer
            Get
                Return CType(Me("HeatOutputPin"),Integer)
            End Get
            Set
                Me("HeatOutputPin") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property CoolOutputPin() As Integer
            Get
                Return CType(Me("CoolOutputPin"),Integer)
            End Get
            Set
                Me("CoolOutputPin") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property MistOutputPin() As Integer
            Get
                Return CType(Me("MistOutputPin"),Integer)
            End Get
            Set
                Me("MistOutputPin") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CoolEnabled() As Boolean
            Get
                Return CType(Me("CoolEnabled"),Boolean)
            End Get
            Set
                Me("CoolEnabled") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=prodhost.example\SQLEXPRESS;Initial Catalog=SolvenexEnvironmentTest;User ID="& _ 
            "app_user;Password=YOUR_PASSWORD;Connection Timeout = 300"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property SolvenexEnvironmentTestConnectionString_Prod() As String
            Get
                Return CType(Me("SolvenexEnvironmentTestConnectionString_Prod"),String)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=devhost.example\SQLEXPRESS2014;Initial Catalog=SolvenexEnvironmentTest_Wo"& _ 
            "rk01;User ID=app_user;Password=YOUR_PASSWORD;Connection Timeout = 300")>  _
        Public Property SettingsConnectionString() As String
            Get
                Return CType(Me("SettingsConnectionString"),String)
            End Get
            Set
                Me("SettingsConnectionString") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property EnvSensorErrorCnt() As Decimal
            Get
                Return CType(Me("EnvSensorErrorCnt"),Decimal)
            End Get
            Set
                Me("EnvSensorErrorCnt") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DisableShutdownOnSensorErrors() As Boolean
            Get
                Return CType(Me("DisableShutdownOnSensorErrors"),Boolean)
            End Get
            Set
                Me("DisableShutdownOnSensorErrors") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property SettingsUpgraded() As Boolean
            Get
                Return CType(Me("SettingsUpgraded"),Boolean)
            End Get
            Set
                Me("SettingsUpgraded") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Information")>  _
        Public Property LogLevel() As String
            Get
                Return CType(Me("LogLevel"),String)
            End Get
            Set
                Me("LogLevel") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("300")>  _
        Public Property DBConnectionTimeout() As Integer
            Get
                Return CType(Me("DBConnectionTimeout"),Integer)
            End Get
            Set
                Me("DBConnectionTimeout") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("com9")>  _
        Public Property SerialComPort() As String
            Get
                Return CType(Me("SerialComPort"),String)
            End Get
            Set
                Me("SerialComPort") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("115200")>  _
        Public Property SerialBaudRate() As Integer
            Get
                Return CType(Me("SerialBaudRate"),Integer)
            End Get
            Set
                Me("SerialBaudRate") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("None")>  _
        Public Property SerialParity() As String
            Get
                Return CType(Me("SerialParity"),String)
            End Get
            Set
                Me("SerialParity") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("8")>  _
        Public Property SerialDataBits() As Integer
            Get
                Return CType(Me("SerialDataBits"),Integer)
            End Get
            Set
                Me("SerialDataBits") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("One")>  _
        Public Property SerialStopBits() As String
            Get
                Return CType(Me("SerialStopBits"),String)
            End Get
            Set
                Me("SerialStopBits") = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("None")>  _
        Public Property SerialHandshake() As String
            Get
                Return CType(Me("SerialHandshake"),String)
            End Get
            Set
                Me("SerialHandshake") = value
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
        Friend ReadOnly Property Settings() As Global.VelleDex.My.MySettings
            Get
                Return Global.VelleDex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
