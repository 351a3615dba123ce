Namespace My.Resources

    ''' <summary>
    ''' 程序的资源（Resources.resx）。
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("tallenix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' 收起快捷面板后显示的图标（39x39 空白占位图）。
        ''' </summary>
        Friend ReadOnly Property _5643B26EF4318FBC44F4E5AD895DEEA1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_5643B26EF4318FBC44F4E5AD895DEEA1"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
