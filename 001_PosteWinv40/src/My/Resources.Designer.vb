Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's images (My.Resources.Resources), read from My\Resources.resx.</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PosteWin_v4._0.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property CAMBIARCOLOR() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CAMBIARCOLOR", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CATENARIAMODOTANGENTE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CATENARIAMODOTANGENTE", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property INVERTIR() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("INVERTIR", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MOVERH() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MOVERH", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MOVERLIBRE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MOVERLIBRE", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MOVERMANUAL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MOVERMANUAL", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MOVERTANGENTE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("MOVERTANGENTE", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PanTool16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PanTool16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property REDIBUJAR() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("REDIBUJAR", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SELECCIONARAREA() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SELECCIONARAREA", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _select() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_select", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property alturaConstante() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alturaConstante", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crear_shapes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("crear_shapes", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property crear_trazado() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("crear_trazado", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property db_comit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("db_comit", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit_remove() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit_remove", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar_capa_shapefile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eliminar_capa_shapefile", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar_capa_shapefile1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eliminar_capa_shapefile1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar_shapes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eliminar_shapes", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar_trazado() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eliminar_trazado", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eliminar_ultimo_nodo_trazado() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eliminar_ultimo_nodo_trazado", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property insertar_capa() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("insertar_capa", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property playlist() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("playlist", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vanoConstante() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vanoConstante", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vanoConstantealturaAprox() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vanoConstantealturaAprox", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_completo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_completo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_in() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_in", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_last() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_last", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_next() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_next", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoom_out() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoom_out", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
