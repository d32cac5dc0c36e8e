Namespace My.Resources

    ''' <summary>
    ''' The program's pictures and sounds, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Reading.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Aobut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Aobut"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property __() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("__"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property __1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("__1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _next() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_next"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property addychenika() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("addychenika"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property begin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("begin"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_max_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_max_1"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_max_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_max_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_minimize_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_minimize_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_minimize_3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_minimize_3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_cancel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_cancel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property button_cancel_light() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("button_cancel_light"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property camera_test() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("camera_test"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property camera_test_light() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("camera_test_light"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clock_anim() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clock_anim"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property font() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("font"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property list2_add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("list2_add"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property list3_delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("list3_delete"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property list_edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("list_edit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_down"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_left_5() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_left_5"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_new_back() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_new_back"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_other_lit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_other_lit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_right() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_right"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property main_top_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("main_top_2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property name() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("name"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nastroit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nastroit"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property neverno() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("neverno"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nowiitekst() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nowiitekst"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property podtverd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("podtverd"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setttings_title() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("setttings_title"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property verno() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("verno"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property window_close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("window_close"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property window_close3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("window_close3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property window_close4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("window_close4"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _mp3__1_() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("_mp3__1_")
            End Get
        End Property

        Friend ReadOnly Property receive() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("receive")
            End Get
        End Property
    End Module
End Namespace
