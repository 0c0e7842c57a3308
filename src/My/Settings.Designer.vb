Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>
        ''' Takes the settings of the earlier version. Mono reads no earlier version
        ''' (GetPreviousVersion is not implemented there) and its Upgrade empties the string
        ''' settings already loaded, so there the current settings stay as they are.
        ''' </summary>
        Public Shadows Sub Upgrade()
            Try
                GetPreviousVersion("Updated")
            Catch ex As Global.System.NotImplementedException
                Exit Sub
            End Try
            MyBase.Upgrade()
        End Sub

        ''' <summary>
        ''' Mono's settings provider writes an empty value for each setting not changed since it
        ''' was read, and reads it back as "". Giving each loaded value again saves them all.
        ''' </summary>
        Public Overrides Sub Save()
            For Each valore As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                Me(valore.Name) = valore.PropertyValue
            Next
            MyBase.Save()
        End Sub


        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property AutoSavePrompt() As Boolean
            Get
                Return CType(Me("AutoSavePrompt"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoSavePrompt") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Autosave() As Boolean
            Get
                Return CType(Me("Autosave"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Autosave") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property CounterStorico() As Boolean
            Get
                Return CType(Me("CounterStorico"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CounterStorico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property EnableHotKeys() As Boolean
            Get
                Return CType(Me("EnableHotKeys"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("EnableHotKeys") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property IncludeProgram() As Boolean
            Get
                Return CType(Me("IncludeProgram"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IncludeProgram") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SendToClipboard() As Boolean
            Get
                Return CType(Me("SendToClipboard"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SendToClipboard") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("True")> _
        Public Property ShowCaptured() As Boolean
            Get
                Return CType(Me("ShowCaptured"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ShowCaptured") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property SilentStartUp() As Boolean
            Get
                Return CType(Me("SilentStartUp"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SilentStartUp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property TextWater() As Boolean
            Get
                Return CType(Me("TextWater"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TextWater") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Updated() As Boolean
            Get
                Return CType(Me("Updated"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Updated") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property CounterLast() As Integer
            Get
                Return CType(Me("CounterLast"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CounterLast") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property LastCaptured() As Integer
            Get
                Return CType(Me("LastCaptured"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastCaptured") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("75")> _
        Public Property PenOpacity() As Integer
            Get
                Return CType(Me("PenOpacity"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PenOpacity") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property PenSize() As Integer
            Get
                Return CType(Me("PenSize"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PenSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("500")> _
        Public Property WaitTime() As Integer
            Get
                Return CType(Me("WaitTime"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WaitTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExtensionDefault() As String
            Get
                Return CType(Me("ExtensionDefault"), String)
            End Get
            Set(ByVal value As String)
                Me("ExtensionDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("=""ScreenNet""###")> _
        Public Property FileNameDefault() As String
            Get
                Return CType(Me("FileNameDefault"), String)
            End Get
            Set(ByVal value As String)
                Me("FileNameDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FolderNameDefault() As String
            Get
                Return CType(Me("FolderNameDefault"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderNameDefault") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property FolderNameDownload() As String
            Get
                Return CType(Me("FolderNameDownload"), String)
            End Get
            Set(ByVal value As String)
                Me("FolderNameDownload") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Italian")> _
        Public Property Language() As String
            Get
                Return CType(Me("Language"), String)
            End Get
            Set(ByVal value As String)
                Me("Language") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property LastFiles() As String
            Get
                Return CType(Me("LastFiles"), String)
            End Get
            Set(ByVal value As String)
                Me("LastFiles") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("ScreenNet")> _
        Public Property LastText() As String
            Get
                Return CType(Me("LastText"), String)
            End Get
            Set(ByVal value As String)
                Me("LastText") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0, 0, 0")> _
        Public Property CapturedRec() As Global.System.Drawing.Rectangle
            Get
                Return CType(Me("CapturedRec"), Global.System.Drawing.Rectangle)
            End Get
            Set(ByVal value As Global.System.Drawing.Rectangle)
                Me("CapturedRec") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1, -1")> _
        Public Property LastLocation() As Global.System.Drawing.Point
            Get
                Return CType(Me("LastLocation"), Global.System.Drawing.Point)
            End Get
            Set(ByVal value As Global.System.Drawing.Point)
                Me("LastLocation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("800, 600")> _
        Public Property LastSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("LastSize"), Global.System.Drawing.Size)
            End Get
            Set(ByVal value As Global.System.Drawing.Size)
                Me("LastSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 255, 255, 0")> _
        Public Property PenColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("PenColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("PenColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("128, 0, 0, 0")> _
        Public Property TextColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("TextColor"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("TextColor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Verdana, 32pt, style=Bold")> _
        Public Property TextFont() As Global.System.Drawing.Font
            Get
                Return CType(Me("TextFont"), Global.System.Drawing.Font)
            End Get
            Set(ByVal value As Global.System.Drawing.Font)
                Me("TextFont") = value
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
        Friend ReadOnly Property Settings() As Global.ScreenNet.My.MySettings
            Get
                Return Global.ScreenNet.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
