Namespace My

    'User-scoped settings of the program, one property for each value FormMain stores.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property NeedUpgrade() As Boolean
            Get
                Return CType(Me("NeedUpgrade"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NeedUpgrade") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property MainFormHeight() As Integer
            Get
                Return CType(Me("MainFormHeight"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainFormHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property MainFormWidth() As Integer
            Get
                Return CType(Me("MainFormWidth"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MainFormWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")> _
        Public Property MainFormLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("MainFormLocation"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("MainFormLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("27")> _
        Public Property Control() As Integer
            Get
                Return CType(Me("Control"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Control") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Delay() As Integer
            Get
                Return CType(Me("Delay"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Delay") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property TermNone() As Boolean
            Get
                Return CType(Me("TermNone"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TermNone") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TermCR() As Boolean
            Get
                Return CType(Me("TermCR"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TermCR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TermLF() As Boolean
            Get
                Return CType(Me("TermLF"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TermLF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TermCRLF() As Boolean
            Get
                Return CType(Me("TermCRLF"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TermCRLF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CtrlChar() As Boolean
            Get
                Return CType(Me("CtrlChar"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CtrlChar") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CtrlHex() As Boolean
            Get
                Return CType(Me("CtrlHex"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CtrlHex") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CtrlDec() As Boolean
            Get
                Return CType(Me("CtrlDec"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CtrlDec") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property SendText() As String
            Get
                Return CType(Me("SendText"), String)
            End Get
            Set(ByVal value As String)
                Me("SendText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property DTR() As Boolean
            Get
                Return CType(Me("DTR"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("DTR") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property RTS() As Boolean
            Get
                Return CType(Me("RTS"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RTS") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("14")> _
        Public Property Baud() As Integer
            Get
                Return CType(Me("Baud"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Baud") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Parity() As Integer
            Get
                Return CType(Me("Parity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Parity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property Flow() As Integer
            Get
                Return CType(Me("Flow"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Flow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property DataBits() As Integer
            Get
                Return CType(Me("DataBits"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DataBits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property StopBits() As Integer
            Get
                Return CType(Me("StopBits"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StopBits") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoNewline() As Boolean
            Get
                Return CType(Me("AutoNewline"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoNewline") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoCRtoCRLF() As Boolean
            Get
                Return CType(Me("AutoCRtoCRLF"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoCRtoCRLF") = value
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
        Friend ReadOnly Property Settings() As Global.ShowComPorts.My.MySettings
            Get
                Return Global.ShowComPorts.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
