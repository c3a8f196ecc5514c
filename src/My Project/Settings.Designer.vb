Namespace My

    ' The program's user-scoped settings, read and written through My.Settings.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavedFolderPath() As String
            Get
                Return CType(Me("SavedFolderPath"), String)
            End Get
            Set(value As String)
                Me("SavedFolderPath") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavedCopyFolder() As String
            Get
                Return CType(Me("SavedCopyFolder"), String)
            End Get
            Set(value As String)
                Me("SavedCopyFolder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavedTemp() As String
            Get
                Return CType(Me("SavedTemp"), String)
            End Get
            Set(value As String)
                Me("SavedTemp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavedFilePrefix() As String
            Get
                Return CType(Me("SavedFilePrefix"), String)
            End Get
            Set(value As String)
                Me("SavedFilePrefix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property SavedFileSuffix() As String
            Get
                Return CType(Me("SavedFileSuffix"), String)
            End Get
            Set(value As String)
                Me("SavedFileSuffix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("600")>
        Public Property SavedResizePx() As String
            Get
                Return CType(Me("SavedResizePx"), String)
            End Get
            Set(value As String)
                Me("SavedResizePx") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("Fill")>
        Public Property SavedPrintOption() As String
            Get
                Return CType(Me("SavedPrintOption"), String)
            End Get
            Set(value As String)
                Me("SavedPrintOption") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SavedCopyTo() As Boolean
            Get
                Return CType(Me("SavedCopyTo"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SavedCopyTo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SavedPrintTo() As Boolean
            Get
                Return CType(Me("SavedPrintTo"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SavedPrintTo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property SavedFileChecking() As Boolean
            Get
                Return CType(Me("SavedFileChecking"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SavedFileChecking") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property SavedResize() As Boolean
            Get
                Return CType(Me("SavedResize"), Boolean)
            End Get
            Set(value As Boolean)
                Me("SavedResize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("1")>
        Public Property SavedPrintCopies() As Integer
            Get
                Return CType(Me("SavedPrintCopies"), Integer)
            End Get
            Set(value As Integer)
                Me("SavedPrintCopies") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("2")>
        Public Property SavedStableTime() As Integer
            Get
                Return CType(Me("SavedStableTime"), Integer)
            End Get
            Set(value As Integer)
                Me("SavedStableTime") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SavedBorder() As Integer
            Get
                Return CType(Me("SavedBorder"), Integer)
            End Get
            Set(value As Integer)
                Me("SavedBorder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property SavedPrinterSettings() As Global.System.Drawing.Printing.PrinterSettings
            Get
                Return CType(Me("SavedPrinterSettings"), Global.System.Drawing.Printing.PrinterSettings)
            End Get
            Set(value As Global.System.Drawing.Printing.PrinterSettings)
                Me("SavedPrinterSettings") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute()>
        Public Property SavedPageSettings() As Global.System.Drawing.Printing.PageSettings
            Get
                Return CType(Me("SavedPageSettings"), Global.System.Drawing.Printing.PageSettings)
            End Get
            Set(value As Global.System.Drawing.Printing.PageSettings)
                Me("SavedPageSettings") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.DalvoNor.My.MySettings
            Get
                Return Global.DalvoNor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
