Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property sPlayer_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer_d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer3_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer3_d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer3_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer3_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property splayer5_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("splayer5_d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer5_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer5_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer8", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer8_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer8_d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sPlayer8_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sPlayer8_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start_half() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("start_half", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Statistics_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Statistics_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Statistics_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Statistics_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Statistics_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Statistics_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Statistics_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Statistics_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Statistics_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Statistics_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StepBack_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StepBack_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property StepForward_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StepForward_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_button() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_button", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_button_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_button_over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_disabled", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop_half() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stop_half", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stop2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stop2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stopd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stopd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stopo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stopo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportOnline_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportOnline_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportOnline_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportOnline_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportOnline_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportOnline_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportOnline_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportOnline_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportOnline_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportOnline_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportRemote_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportRemote_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportRemote_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportRemote_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportRemote_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportRemote_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportRemote_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportRemote_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SupportRemote_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SupportRemote_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_back_step() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_back_step", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_back_step_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_back_step_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_ff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_ff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_ff_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_ff_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_go() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_go", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_go_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_go_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_pause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_pause_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_pause_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_rev() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_rev", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_rev_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_rev_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_step() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_step", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property syn_step_active() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("syn_step_active", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property synchronized_player() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("synchronized_player", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemLog_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemLog_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemLog_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemLog_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemLog_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemLog_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemLog_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemLog_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SystemLog_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SystemLog_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tapeOff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapeOff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tapeOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapeOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tapeOn_grey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tapeOn_grey", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property taskButtonoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("taskButtonoff", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property taskButtonOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("taskButtonOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property taskButtons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("taskButtons", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_Panorama() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb_Panorama", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_Panorama_sel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb_Panorama_sel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_Quad() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb_Quad", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tb_Quad_sel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tb_Quad_sel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ten() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ten", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tenOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tenOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test() As String
            Get
                Return ResourceManager.GetString("test", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property three() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("three", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property threeOn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("threeOn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnaild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnaild", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnailLeftd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnailLeftd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnailLefto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnailLefto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnailo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnailo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnailRightd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnailRightd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property thumbnailRighto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("thumbnailRighto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_Over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_Over", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Timeline_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Timeline_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TimelinePreview_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TimelinePreview_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TimelinePreview_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TimelinePreview_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TimelinePreview_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TimelinePreview_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TimelinePreview_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TimelinePreview_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TimelinePreview_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TimelinePreview_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolbar_border() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("toolbar_border", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tools_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tools_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tools_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tools_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tools_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tools_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToolsSmall_Blue() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolsSmall_Blue", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToolsSmall_Dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolsSmall_Dark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToolsSmall_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolsSmall_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToolsSmall_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolsSmall_Orange", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ToolsSmall_White() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ToolsSmall_White", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TRACK_Thumb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TRACK_Thumb", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TRCKNWSE() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TRCKNWSE", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property

        Friend ReadOnly Property treeimg0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property treeimg1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property treeimg10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property treeimg11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property treeimg12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property treeimg13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("treeimg13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
