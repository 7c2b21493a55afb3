Namespace My

    ' User settings: the favourite transformation options and the three custom colour presets.
    ' My.Settings.Save() stores them for the next start; the defaults are the form's own starting
    ' values.
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property ResizeHeight() As String
            Get
                Return CType(Me("ResizeHeight"), String)
            End Get
            Set(ByVal value As String)
                Me("ResizeHeight") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property ResizeWidth() As String
            Get
                Return CType(Me("ResizeWidth"), String)
            End Get
            Set(ByVal value As String)
                Me("ResizeWidth") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property ResizeType() As Integer
            Get
                Return CType(Me("ResizeType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResizeType") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("90")> _
        Public Property Rotation() As String
            Get
                Return CType(Me("Rotation"), String)
            End Get
            Set(ByVal value As String)
                Me("Rotation") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Horizontal")> _
        Public Property Flip() As String
            Get
                Return CType(Me("Flip"), String)
            End Get
            Set(ByVal value As String)
                Me("Flip") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property ConvertColour() As Integer
            Get
                Return CType(Me("ConvertColour"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ConvertColour") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("50")> _
        Public Property CustomBrightness() As Integer
            Get
                Return CType(Me("CustomBrightness"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomBrightness") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1, 0, 0, 0, 0,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"0, 1, 0, 0, 0,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"0, 0, 1, 0, 0,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"0, 0, 0, 1, 0,"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"0, 0, 0, 0, 1,")> _
        Public Property ColorMatrix() As String
            Get
                Return CType(Me("ColorMatrix"), String)
            End Get
            Set(ByVal value As String)
                Me("ColorMatrix") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("-1")> _
        Public Property Output() As Integer
            Get
                Return CType(Me("Output"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Output") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("100")> _
        Public Property OutputQuality() As Integer
            Get
                Return CType(Me("OutputQuality"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OutputQuality") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CustomColorMatrix1() As String
            Get
                Return CType(Me("CustomColorMatrix1"), String)
            End Get
            Set(ByVal value As String)
                Me("CustomColorMatrix1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CustomColorMatrix2() As String
            Get
                Return CType(Me("CustomColorMatrix2"), String)
            End Get
            Set(ByVal value As String)
                Me("CustomColorMatrix2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property CustomColorMatrix3() As String
            Get
                Return CType(Me("CustomColorMatrix3"), String)
            End Get
            Set(ByVal value As String)
                Me("CustomColorMatrix3") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.BulkPicMe.My.MySettings
            Get
                Return Global.BulkPicMe.My.MySettings.Default
            End Get
        End Property

    End Module

End Namespace
