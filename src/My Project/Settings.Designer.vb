Namespace My

    'My.Settings: Settings.settings の設定 (すべてユーザー スコープ) です。
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ' Mono saves a setting that still holds its default value as an empty value, so each value
        ' is assigned before it is saved.
        Private Sub MySettings_SettingsSaving(sender As Object, e As Global.System.ComponentModel.CancelEventArgs) Handles Me.SettingsSaving
            For Each value As Global.System.Configuration.SettingsPropertyValue In PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
        End Sub

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CurDir() As String
            Get
                Return CType(Me("CurDir"), String)
            End Get
            Set(ByVal value As String)
                Me("CurDir") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("<html>" & vbCrLf & "<head>" & vbCrLf & "<meta http-equiv=""Content-Type"" content=""text/html; charset=@Char@"">" & vbCrLf & "<link rel=""stylesheet"" type=""text/css"" href=""@CSS@"">" & vbCrLf & "</head>" & vbCrLf & "<body>" & vbCrLf & "@ArtText@" & vbCrLf & "</body>" & vbCrLf & "</html>")> _
        Public Property HTMLHead() As String
            Get
                Return CType(Me("HTMLHead"), String)
            End Get
            Set(ByVal value As String)
                Me("HTMLHead") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CSSAddr() As String
            Get
                Return CType(Me("CSSAddr"), String)
            End Get
            Set(ByVal value As String)
                Me("CSSAddr") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("クリップボードにテキストがありません。")> _
        Public Property ClipBlank() As String
            Get
                Return CType(Me("ClipBlank"), String)
            End Get
            Set(ByVal value As String)
                Me("ClipBlank") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AccIP() As String
            Get
                Return CType(Me("AccIP"), String)
            End Get
            Set(ByVal value As String)
                Me("AccIP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExBr1() As String
            Get
                Return CType(Me("ExBr1"), String)
            End Get
            Set(ByVal value As String)
                Me("ExBr1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExBr2() As String
            Get
                Return CType(Me("ExBr2"), String)
            End Get
            Set(ByVal value As String)
                Me("ExBr2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ExBr3() As String
            Get
                Return CType(Me("ExBr3"), String)
            End Get
            Set(ByVal value As String)
                Me("ExBr3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("8080")> _
        Public Property ServPort() As Integer
            Get
                Return CType(Me("ServPort"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ServPort") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinStat() As Integer
            Get
                Return CType(Me("WinStat"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinStat") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinSizeX() As Integer
            Get
                Return CType(Me("WinSizeX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinSizeX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinSizeY() As Integer
            Get
                Return CType(Me("WinSizeY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinSizeY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinPosX() As Integer
            Get
                Return CType(Me("WinPosX"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinPosX") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinPosY() As Integer
            Get
                Return CType(Me("WinPosY"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WinPosY") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ChkIP() As Byte
            Get
                Return CType(Me("ChkIP"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("ChkIP") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinSet() As Byte
            Get
                Return CType(Me("WinSet"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("WinSet") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinTim() As Byte
            Get
                Return CType(Me("WinTim"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("WinTim") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property WinToF() As Byte
            Get
                Return CType(Me("WinToF"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("WinToF") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property NavOrRef() As Boolean
            Get
                Return CType(Me("NavOrRef"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NavOrRef") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.TagPrv.My.MySettings
            Get
                Return Global.TagPrv.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
