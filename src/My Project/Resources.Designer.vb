Namespace My.Resources

    'The images of the menu items, from My Project/Resources.resx.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TorviTia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property icon_folder_explore() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_folder_explore", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_setting() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_setting", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_help() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_help", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_exit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_exit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
