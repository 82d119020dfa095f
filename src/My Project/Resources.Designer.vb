Namespace My.Resources
    ''' <summary>
    ''' The pictures of My Project/Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ImageTyper.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Private Function bitmap(ByVal name As String) As Global.System.Drawing.Bitmap
            Return CType(ResourceManager.GetObject(name), Global.System.Drawing.Bitmap)
        End Function

        Friend ReadOnly Property image() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("image")
            End Get
        End Property

        Friend ReadOnly Property page_white_text() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("page_white_text")
            End Get
        End Property

        Friend ReadOnly Property control_play_blue() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("control_play_blue")
            End Get
        End Property

        Friend ReadOnly Property control_stop_blue() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("control_stop_blue")
            End Get
        End Property

        Friend ReadOnly Property folder_image() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("folder_image")
            End Get
        End Property

        Friend ReadOnly Property wrench() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("wrench")
            End Get
        End Property

        Friend ReadOnly Property color_wheel() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("color_wheel")
            End Get
        End Property

        Friend ReadOnly Property font() As Global.System.Drawing.Bitmap
            Get
                Return bitmap("font")
            End Get
        End Property
    End Module
End Namespace
