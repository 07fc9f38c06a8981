Namespace My.Resources

    ''' <summary>
    ''' The images that the forms' designers show, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ps_lite.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bookmarka() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("bookmarka")
            End Get
        End Property

        Friend ReadOnly Property bookmarke() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("bookmarke")
            End Get
        End Property

        Friend ReadOnly Property clip() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("clip")
            End Get
        End Property

        Friend ReadOnly Property close() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("close")
            End Get
        End Property

        Friend ReadOnly Property copy2() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("copy2")
            End Get
        End Property

        Friend ReadOnly Property edit() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("edit")
            End Get
        End Property

        Friend ReadOnly Property folder() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("folder")
            End Get
        End Property

        Friend ReadOnly Property key() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("key")
            End Get
        End Property

        Friend ReadOnly Property log() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("log")
            End Get
        End Property

        Friend ReadOnly Property mail() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("mail")
            End Get
        End Property

        Friend ReadOnly Property member() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("member")
            End Get
        End Property

        Friend ReadOnly Property newproject() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("newproject")
            End Get
        End Property

        Friend ReadOnly Property popup() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("popup")
            End Get
        End Property

        Friend ReadOnly Property project() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("project")
            End Get
        End Property

        Friend ReadOnly Property reload() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("reload")
            End Get
        End Property

        Friend ReadOnly Property report2() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("report2")
            End Get
        End Property

        Friend ReadOnly Property save() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("save")
            End Get
        End Property

        Friend ReadOnly Property searchall() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("searchall")
            End Get
        End Property

        Friend ReadOnly Property setting() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("setting")
            End Get
        End Property

        Friend ReadOnly Property stair() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("stair")
            End Get
        End Property

        Friend ReadOnly Property trash() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("trash")
            End Get
        End Property

        Friend ReadOnly Property trash1() As Global.System.Drawing.Bitmap
            Get
                Return ResourceManager.GetObject("trash1")
            End Get
        End Property
    End Module
End Namespace
