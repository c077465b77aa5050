Namespace My.Resources

    ''' <summary>
    ''' The program's strings and images (My Project/Resources.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Freeport2.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property strSignupURL() As String
            Get
                Return ResourceManager.GetString("strSignupURL")
            End Get
        End Property

        Friend ReadOnly Property strWelcomeURL() As String
            Get
                Return ResourceManager.GetString("strWelcomeURL")
            End Get
        End Property

        Friend ReadOnly Property strDownloadURL() As String
            Get
                Return ResourceManager.GetString("strDownloadURL")
            End Get
        End Property

        Friend ReadOnly Property strRecoverPasswordURL() As String
            Get
                Return ResourceManager.GetString("strRecoverPasswordURL")
            End Get
        End Property

        Friend ReadOnly Property strAdminPage() As String
            Get
                Return ResourceManager.GetString("strAdminPage")
            End Get
        End Property

        Friend ReadOnly Property strDelRecordedVidConfirm() As String
            Get
                Return ResourceManager.GetString("strDelRecordedVidConfirm")
            End Get
        End Property

        Friend ReadOnly Property contract() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("contract"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gear() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gear"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FreeportClient_LoginLogo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FreeportClient_LoginLogo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FreeportClient_LeftImage() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FreeportClient_LeftImage"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property media_stop_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("media_stop_red"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property media_pause() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("media_pause"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property media_play_green() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("media_play_green"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property navigate_left() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("navigate_left"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property navigate_right() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("navigate_right"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property book_blue_edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_blue_edit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property upload() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("upload"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
