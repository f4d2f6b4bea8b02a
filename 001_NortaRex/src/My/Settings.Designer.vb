Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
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

        'Mono saves a setting that was only read as an empty value: set each to itself so its value is saved
        Protected Overrides Sub OnSettingsSaving(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CancelEventArgs)
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.OnSettingsSaving(sender, e)
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property DetachedX() As Integer
            Get
                Return CType(Me("DetachedX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DetachedX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property DetachedY() As Integer
            Get
                Return CType(Me("DetachedY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DetachedY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ExpandAll() As Boolean
            Get
                Return CType(Me("ExpandAll"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ExpandAll") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Pings() As Integer
            Get
                Return CType(Me("Pings"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Pings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property RequirePing() As Boolean
            Get
                Return CType(Me("RequirePing"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RequirePing") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property MainX() As Integer
            Get
                Return CType(Me("MainX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property MainY() As Integer
            Get
                Return CType(Me("MainY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("933")> _
        Public Property MainWidth() As Integer
            Get
                Return CType(Me("MainWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("702")> _
        Public Property MainHeight() As Integer
            Get
                Return CType(Me("MainHeight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowToolbar() As Boolean
            Get
                Return CType(Me("ShowToolbar"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowToolbar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property TabAlignment() As Integer
            Get
                Return CType(Me("TabAlignment"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TabAlignment") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property MasterPassword() As String
            Get
                Return CType(Me("MasterPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("MasterPassword") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("https://example.com/")> _
        Public Property Website() As String
            Get
                Return CType(Me("Website"), String)
            End Get
            Set(ByVal value As String)
                Me("Website") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("255.255.255.255")> _
        Public Property WoLAddress() As String
            Get
                Return CType(Me("WoLAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("WoLAddress") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.NortaRex.My.MySettings
            Get
                Return Global.NortaRex.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
