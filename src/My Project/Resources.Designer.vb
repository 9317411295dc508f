Namespace My.Resources

    ''' <summary>
    ''' The strongly typed access to Resources.resx that Form1's designer uses.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("FNF.Utility.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property page_white_copy() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_copy", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_page() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_page", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_refresh() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_refresh", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_magnify() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_magnify", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eye() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eye", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sound() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sound", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BouyomiChan() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BouyomiChan", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property growl() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("growl", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_blue() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_blue", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_red() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_red", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_green() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_green", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_lightpurple() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_lightpurple", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_pink() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_pink", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_orange() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_orange", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comment_gray() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comment_gray", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property comments_delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comments_delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_paint() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_paint", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_go() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_go", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_out() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door_out", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_find() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_find", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
