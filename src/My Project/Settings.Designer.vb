Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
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

        'Each day: 24 hours, "1" where the hour is recorded.
        Private Const GeenUren As String = "<?xml version=""1.0"" encoding=""utf-16""?>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<ArrayOfString xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string><string>0</string></ArrayOfString>"

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LicentieCode() As String
            Get
                Return CType(Me("LicentieCode"), String)
            End Get
            Set
                Me("LicentieCode") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property OmroepNaam() As String
            Get
                Return CType(Me("OmroepNaam"), String)
            End Get
            Set
                Me("OmroepNaam") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property LogDir() As String
            Get
                Return CType(Me("LogDir"), String)
            End Get
            Set
                Me("LogDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property Mp3Command() As String
            Get
                Return CType(Me("Mp3Command"), String)
            End Get
            Set
                Me("Mp3Command") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property Autostart() As Boolean
            Get
                Return CType(Me("Autostart"), Boolean)
            End Get
            Set
                Me("Autostart") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property AutoGain() As Boolean
            Get
                Return CType(Me("AutoGain"), Boolean)
            End Get
            Set
                Me("AutoGain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property BewaarNotInUse() As Boolean
            Get
                Return CType(Me("BewaarNotInUse"), Boolean)
            End Get
            Set
                Me("BewaarNotInUse") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("30")>
        Public Property Bewaartijd() As Integer
            Get
                Return CType(Me("Bewaartijd"), Integer)
            End Get
            Set
                Me("Bewaartijd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>
        Public Property InputDevice() As Integer
            Get
                Return CType(Me("InputDevice"), Integer)
            End Get
            Set
                Me("InputDevice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("-1")>
        Public Property OutputDevice() As Integer
            Get
                Return CType(Me("OutputDevice"), Integer)
            End Get
            Set
                Me("OutputDevice") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property InputChannel() As Integer
            Get
                Return CType(Me("InputChannel"), Integer)
            End Get
            Set
                Me("InputChannel") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property MP3Type() As Integer
            Get
                Return CType(Me("MP3Type"), Integer)
            End Get
            Set
                Me("MP3Type") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property FreqFormat() As Integer
            Get
                Return CType(Me("FreqFormat"), Integer)
            End Get
            Set
                Me("FreqFormat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("128000")>
        Public Property Mp3CBRBitrate() As Integer
            Get
                Return CType(Me("Mp3CBRBitrate"), Integer)
            End Get
            Set
                Me("Mp3CBRBitrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Mp3AbrBitrate() As Integer
            Get
                Return CType(Me("Mp3AbrBitrate"), Integer)
            End Get
            Set
                Me("Mp3AbrBitrate") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property Mp3Preset() As Integer
            Get
                Return CType(Me("Mp3Preset"), Integer)
            End Get
            Set
                Me("Mp3Preset") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("50")>
        Public Property Rec_LevelTarget() As Decimal
            Get
                Return CType(Me("Rec_LevelTarget"), Decimal)
            End Get
            Set
                Me("Rec_LevelTarget") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("10")>
        Public Property Rec_LevelLow() As Decimal
            Get
                Return CType(Me("Rec_LevelLow"), Decimal)
            End Get
            Set
                Me("Rec_LevelLow") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("4")>
        Public Property Versterking() As Decimal
            Get
                Return CType(Me("Versterking"), Decimal)
            End Get
            Set
                Me("Versterking") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Zondag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Zondag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Zondag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Maandag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Maandag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Maandag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Dinsdag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Dinsdag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Dinsdag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Woensdag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Woensdag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Woensdag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Donderdag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Donderdag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Donderdag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Vrijdag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Vrijdag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Vrijdag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute(GeenUren)>
        Public Property Zaterdag() As Global.System.Collections.Specialized.StringCollection
            Get
                Return CType(Me("Zaterdag"), Global.System.Collections.Specialized.StringCollection)
            End Get
            Set
                Me("Zaterdag") = value
            End Set
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.vendor.example/TelveNorVersion.txt")>
        Public ReadOnly Property UpdateUrl() As String
            Get
                Return CType(Me("UpdateUrl"), String)
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.TelveNor.My.MySettings
            Get
                Return Global.TelveNor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
