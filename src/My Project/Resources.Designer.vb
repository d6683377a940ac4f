' Typed access to the images in My Project/Resources.resx.
Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("AdvWordFindReplacePro6.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property folder_open_document_text() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_open_document_text", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _014_view() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("014_view", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filter_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("filter_16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1377775563_stock_table_align_bottom() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("1377775563_stock_table_align_bottom", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1405947155_import_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("1405947155_import_24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
