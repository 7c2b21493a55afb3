Namespace My.Resources

    ' The pictures of the buttons and the custom colour sample, from My Project/Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BulkPicMe.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property addfile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addfile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addfolder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addfolder"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deletefile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("deletefile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property savesettings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("savesettings"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CustomSample() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CustomSample"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
