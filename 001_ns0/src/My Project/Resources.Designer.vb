''' <summary>
''' The strongly typed accessor of My Project/Resources.resx (what Visual Studio generates from it):
''' one property per entry, read through one ResourceManager. The art is blank placeholder art.
''' </summary>
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        ''' <summary>Overrides the current UI culture for the lookups of this module.</summary>
        Friend Property Culture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property book_shelf_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("book_shelf_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property box_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("box_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cancel_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cancel_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_window_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close_window_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color_dropper_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("color_dropper_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ColorWheel As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ColorWheel", Culture), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property computer_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("computer_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crop_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("crop_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete_view_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete_view_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property design_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("design_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property diploma_1_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("diploma_1_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property documents_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("documents_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property external_link_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("external_link_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_open As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_open", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icon As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Icon", Culture), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property imageBackground As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("imageBackground", Culture), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property info_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property key_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("key_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo16 As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo16", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property merge_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("merge_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ok_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open_box_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open_box_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paint_palette_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paint_palette_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property panorama_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("panorama_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paste_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paste_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pictures_folder_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pictures_folder_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_2_math_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_2_math_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_math_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus_math_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property query_inner_join_right_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("query_inner_join_right_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property refresh_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("refresh_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove_key_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove_key_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stack_of_photos_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stack_of_photos_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property start_menu_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("start_menu_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TelvaLin_16x16 As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TelvaLin_16x16", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property toolbox_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("toolbox_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property user_manual_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("user_manual_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property windows_10_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("windows_10_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property windows_client_16px As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("windows_client_16px", Culture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
