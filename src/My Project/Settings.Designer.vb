Option Strict On
Option Explicit On

Namespace My

    'NOTE: This file is auto-generated from Settings.settings; do not modify it directly.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property UseIcon() As Integer
            Get
                Return CType(Me("UseIcon"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UseIcon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Left")> _
        Public Property Align() As String
            Get
                Return CType(Me("Align"), String)
            End Get
            Set(ByVal value As String)
                Me("Align") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom")> _
        Public Property BGColor() As String
            Get
                Return CType(Me("BGColor"), String)
            End Get
            Set(ByVal value As String)
                Me("BGColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Custom")> _
        Public Property SecondColor() As String
            Get
                Return CType(Me("SecondColor"), String)
            End Get
            Set(ByVal value As String)
                Me("SecondColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property Sorted() As Boolean
            Get
                Return CType(Me("Sorted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Sorted") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property Trans() As Double
            Get
                Return CType(Me("Trans"), Double)
            End Get
            Set(ByVal value As Double)
                Me("Trans") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastTab() As String
            Get
                Return CType(Me("LastTab"), String)
            End Get
            Set(ByVal value As String)
                Me("LastTab") = value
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
        Friend ReadOnly Property Settings() As Global.TextBar.My.MySettings
            Get
                Return Global.TextBar.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
