Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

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

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property server() As String
            Get
                Return CType(Me("server"), String)
            End Get
            Set(ByVal value As String)
                Me("server") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("oxylabdb")> _
        Public Property database() As String
            Get
                Return CType(Me("database"), String)
            End Get
            Set(ByVal value As String)
                Me("database") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property user() As String
            Get
                Return CType(Me("user"), String)
            End Get
            Set(ByVal value As String)
                Me("user") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property password() As String
            Get
                Return CType(Me("password"), String)
            End Get
            Set(ByVal value As String)
                Me("password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property printer() As String
            Get
                Return CType(Me("printer"), String)
            End Get
            Set(ByVal value As String)
                Me("printer") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property autobackup() As String
            Get
                Return CType(Me("autobackup"), String)
            End Get
            Set(ByVal value As String)
                Me("autobackup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property backuppath() As String
            Get
                Return CType(Me("backuppath"), String)
            End Get
            Set(ByVal value As String)
                Me("backuppath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property bckupinterval() As String
            Get
                Return CType(Me("bckupinterval"), String)
            End Get
            Set(ByVal value As String)
                Me("bckupinterval") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2000")> _
        Public Property top() As Integer
            Get
                Return CType(Me("top"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("top") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public Property bottom() As Integer
            Get
                Return CType(Me("bottom"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("bottom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("auto")> _
        Public Property invno() As String
            Get
                Return CType(Me("invno"), String)
            End Get
            Set(ByVal value As String)
                Me("invno") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("C:\Users\pc\Desktop\p")> _
        Public Property exportpath() As String
            Get
                Return CType(Me("exportpath"), String)
            End Get
            Set(ByVal value As String)
                Me("exportpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("https://reports.example/p")> _
        Public Property url() As String
            Get
                Return CType(Me("url"), String)
            End Get
            Set(ByVal value As String)
                Me("url") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property winscpid() As String
            Get
                Return CType(Me("winscpid"), String)
            End Get
            Set(ByVal value As String)
                Me("winscpid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property whatsapp() As String
            Get
                Return CType(Me("whatsapp"), String)
            End Get
            Set(ByVal value As String)
                Me("whatsapp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ackey() As String
            Get
                Return CType(Me("ackey"), String)
            End Get
            Set(ByVal value As String)
                Me("ackey") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property instanceid() As String
            Get
                Return CType(Me("instanceid"), String)
            End Get
            Set(ByVal value As String)
                Me("instanceid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property token() As String
            Get
                Return CType(Me("token"), String)
            End Get
            Set(ByVal value As String)
                Me("token") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("blank")> _
        Public Property letterpadpref() As String
            Get
                Return CType(Me("letterpadpref"), String)
            End Get
            Set(ByVal value As String)
                Me("letterpadpref") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("sw1K46qg/JlNIJ7keIgtZw==")> _
        Public Property verifydate() As String
            Get
                Return CType(Me("verifydate"), String)
            End Get
            Set(ByVal value As String)
                Me("verifydate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property keyid() As String
            Get
                Return CType(Me("keyid"), String)
            End Get
            Set(ByVal value As String)
                Me("keyid") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property agentfeature() As String
            Get
                Return CType(Me("agentfeature"), String)
            End Get
            Set(ByVal value As String)
                Me("agentfeature") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property autopdfpath() As String
            Get
                Return CType(Me("autopdfpath"), String)
            End Get
            Set(ByVal value As String)
                Me("autopdfpath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property disablereportfooter() As String
            Get
                Return CType(Me("disablereportfooter"), String)
            End Get
            Set(ByVal value As String)
                Me("disablereportfooter") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public Property lhbottom() As String
            Get
                Return CType(Me("lhbottom"), String)
            End Get
            Set(ByVal value As String)
                Me("lhbottom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("300")> _
        Public Property reportrowpadding() As String
            Get
                Return CType(Me("reportrowpadding"), String)
            End Get
            Set(ByVal value As String)
                Me("reportrowpadding") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property reportborder() As Integer
            Get
                Return CType(Me("reportborder"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("reportborder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property qronbill() As Integer
            Get
                Return CType(Me("qronbill"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("qronbill") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property disablesign() As Integer
            Get
                Return CType(Me("disablesign"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("disablesign") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property removemobile() As Integer
            Get
                Return CType(Me("removemobile"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("removemobile") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property autorefrange() As Integer
            Get
                Return CType(Me("autorefrange"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("autorefrange") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2000")> _
        Public Property lhtop() As String
            Get
                Return CType(Me("lhtop"), String)
            End Get
            Set(ByVal value As String)
                Me("lhtop") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.;Initial Catalog=oxylabdb;Persist Security Info=True;User ID=sa")> _
        Public ReadOnly Property dorlavan_doorstepConnectionString() As String
            Get
                Return CType(Me("dorlavan_doorstepConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.;Initial Catalog=oxylabdb;Persist Security Info=True;User ID=sa")> _
        Public ReadOnly Property dorlavan_dsConnectionString() As String
            Get
                Return CType(Me("dorlavan_dsConnectionString"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString), Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.;Initial Catalog=oxylabdb;Integrated Security=True")> _
        Public ReadOnly Property dnabillingConnectionString() As String
            Get
                Return CType(Me("dnabillingConnectionString"), String)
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
        Friend ReadOnly Property Settings() As Global.dorlavan.My.MySettings
            Get
                Return Global.dorlavan.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
