Option Compare Text

Imports PosteWin_v4._0.MClases_Genericas_NL

Partial Public Module MClases_Genericas
    Partial Public Class CApoyo

        Public Function GetTextFuncion() As String
            If MConfiguracionEjecutable.General.EsModoNL Then
                ' In NL mode the stored index selects a type-and-function entry, and that entry's
                ' function picks the text. Otherwise funcion indexes the table directly.
                Return MConfiguracion_NL.FUNCIONES_APOYOS_NL(MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetTiposYFuncionesApoyosNL(indexTipoFuncionNL).GetFuncion)
            Else
                Return MConfiguracion.FUNCIONES_APOYOS(funcion)
            End If
        End Function


        Public Function GetEntidadApoyo() As CPolilinea
            Return entidadApoyo
        End Function

        Public Function EsDeAngulo() As Boolean
            If Me.punTopExistenteTrazado IsNot Nothing Then
                ' An intermediate pole counts as an angle pole only when its deviation is not a
                ' whole multiple of 360, so 0, 360, -360 and 720 all give no angle. The first and
                ' last poles always count as angle poles, whatever their deviation. With no
                ' topographic point the answer is False.
                Return Not ((Me.punTopExistenteTrazado.GetAnguloSexagDesvio Mod 360.0) = 0 AndAlso Not Me.EsPrimerOUltimoApoyo()) 'si cumple esta condicion entonces esApoyoAngulo=False y en el otro caso esApoyoAngulo=True
            Else
                Return False
            End If
        End Function

        Public Function GetAnguloSexDesvio() As Double
            If Me.punTopExistenteTrazado IsNot Nothing Then
                Return Me.punTopExistenteTrazado.GetAnguloSexagDesvio
            Else
                Return 0.0
            End If
        End Function

        Public Function GetPuntoTopograficoTrazado() As CPuntoTopografico
            Return Me.punTopExistenteTrazado
        End Function

        Public Sub SetCatenariaIZQ(ByRef catenariaIZQ As CCatenaria, Optional ByVal posCatenariaIZQ As Integer = 0)
            Me.catenariasIZQ(posCatenariaIZQ) = catenariaIZQ
        End Sub

        ''' <summary>
        ''' -2, the default, means the preferred catenary. Any other negative value returns Nothing,
        ''' and a non-negative value indexes the array directly with no range check of its own.
        ''' </summary>
        Public Function GetCatenariaIZQ(Optional ByVal posCatenariaIZQ As Integer = -2) As CCatenaria
            If posCatenariaIZQ >= 0 Then Return Me.catenariasIZQ(posCatenariaIZQ)
            If posCatenariaIZQ = -2 Then
                posCatenariaIZQ = GetPosCatenariaIZQPreferente()
                If posCatenariaIZQ >= 0 Then
                    Return catenariasIZQ(posCatenariaIZQ)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If

        End Function


        ''' <summary>
        ''' Returns the index of the first non-null catenary flagged as preferred. It returns -1
        ''' when the array is Nothing, is empty or has none flagged. Null slots are skipped.
        ''' </summary>
        Public Function GetPosCatenariaIZQPreferente() As Integer
            Dim preferenteEncontrada As Boolean = False
            Dim index As Integer = 0
            'buscas la catenaria preferente
            If Me.catenariasIZQ IsNot Nothing Then
                While Not preferenteEncontrada And index < Me.catenariasIZQ.Count
                    If Me.catenariasIZQ(index) IsNot Nothing Then
                        If Me.catenariasIZQ(index).GetEsPreferente Then
                            preferenteEncontrada = True
                        Else
                            index += 1
                        End If
                    Else
                        index += 1
                    End If
                End While

                If preferenteEncontrada Then
                    Return index
                End If
            End If

            Return -1 'NO SE HA ENCONTRADO LA CATENARIA PREFERENTE
        End Function


        ''' <summary>
        ''' Same index rules as GetCatenariaIZQ: -2 asks for the preferred one, and other negatives
        ''' give Nothing.
        ''' </summary>
        Public Function GetCatenariaDER(Optional ByVal posCatenariaDER As Integer = -2) As CCatenaria
            If posCatenariaDER >= 0 Then Return Me.catenariasDER(posCatenariaDER)
            If posCatenariaDER = -2 Then
                posCatenariaDER = GetPosCatenariaDerPreferente()
                If posCatenariaDER >= 0 Then
                    Return catenariasDER(posCatenariaDER)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Mirrors GetPosCatenariaIZQPreferente for the right-hand array.
        ''' </summary>
        Public Function GetPosCatenariaDerPreferente() As Integer
            Dim preferenteEncontrada As Boolean = False
            Dim index As Integer = 0
            'buscas la catenaria preferente
            If Me.catenariasDER IsNot Nothing Then
                While Not preferenteEncontrada And index < Me.catenariasDER.Count
                    If Me.catenariasDER(index) IsNot Nothing Then
                        If Me.catenariasDER(index).GetEsPreferente Then
                            preferenteEncontrada = True
                        Else
                            index += 1
                        End If
                    Else
                        index += 1
                    End If
                End While

                If preferenteEncontrada Then
                    Return index
                End If
            End If

            Return -1
        End Function

        Public Function GetAlturaUtil() As Double
            ' The useful height is the pole height plus the maximum suspension length.
            Return Me.altura + Me.GetLSuspMaxima(False)
        End Function

        Public Sub SetCatenariaDER(ByRef catenariaDER As CCatenaria, Optional ByVal posCatenariaDER As Integer = 0)
            Me.catenariasDER(posCatenariaDER) = catenariaDER
        End Sub

        ''' <summary>
        ''' Redimensiona el tamaño del vector de catenarias en +1, de modo que gucardará valor nulo
        ''' en la última posición
        ''' </summary>
        ''' <param name="longitud"></param>
        ''' <remarks></remarks>
        Public Sub RedimensionarCatenarias(ByVal longitud As Integer)
            ' The preferred catenaries have to be read before ReDim, which without Preserve
            ' discards every element. Only they survive, moved to slot 0. All other slots come
            ' back as Nothing, and slot 0 is Nothing when no catenary was preferred.
            Dim catenariaPreferenteIZQ As CCatenaria = Me.GetCatenariaIZQ()
            Dim catenariaPreferenteDER As CCatenaria = Me.GetCatenariaDER()
            ' ReDim takes the upper bound, so each array ends with longitud + 1 slots, indexes 0
            ' to longitud.
            ReDim Me.catenariasIZQ(longitud)
            ReDim Me.catenariasDER(longitud)
            Me.catenariasIZQ(0) = catenariaPreferenteIZQ
            Me.catenariasDER(0) = catenariaPreferenteDER
        End Sub

        Public Function GetPrimerNodo() As CPunto
            Return entidadApoyo.GetListaPuntos(0)
        End Function

        Public Function GetSegundoNodo() As CPunto
            Return entidadApoyo.GetListaPuntos(1)
        End Function

        ''' <summary>
        ''' Reescribe el segundo nodo del apoyo a partir del primero y la nueva
        ''' altura
        ''' </summary>
        ''' <param name="altura"></param>
        ''' <remarks></remarks>
        Public Sub SetAltura(ByVal altura As Double, Optional ByVal seleccionandoApoyo As Boolean = False)
            ' The selection is dropped only for a real change of height made outside selection. An
            ' equal height, or a change made while selecting, keeps it.
            If (Not seleccionandoApoyo) AndAlso Me.altura <> altura AndAlso Me.GetHayApoyoSeleccionado Then 'Tambien elimina los apoyos seleccionados debido a la accion del usuario
                Me.EliminarApoyosSeleccionados() 'si el usuario ha cambiado un apoyo toda seleccion anterior se pierde
            End If
            Me.altura = altura
            ' Node 1 is always rebuilt from node 0, so node 0 must already be in place. The pole's
            ' X is not touched here.
            Me.entidadApoyo.GetListaPuntos(1).SetZ(entidadApoyo.GetListaPuntos(0).GetZ() + altura)
        End Sub


        Public Function GetAltura() As Double
            Return Me.altura
        End Function

        ''' <summary>
        ''' Método que re-establece las coordenadas del primer nodo del apoyo en perfil a 
        ''' partir de una nueva x y una nueva Z. Se contempla el caso particular en que cambia
        ''' la cota topográfica del apoyo al reescribir la coordenada Z y algún otro dato topográfico.
        ''' NO SE REDIBUJA EL APOYO EN GABINETE. HAY QUE LLAMAR EXPRESAMENTE AL MÉTODO CreaPoliLineaEntidadApoyo
        ''' </summary>
        ''' <param name="X"></param>
        ''' <param name="Z"></param>
        ''' <remarks></remarks>
        Public Sub SetCoordenadasPrimerNodoPerfil(ByVal X As Double, ByVal Z As Double)
            entidadApoyo.GetListaPuntos(0).SetX(X)
            entidadApoyo.GetListaPuntos(0).SetZ(Z)
            ' Array.IndexOf compares with Equals, so Option Compare Text does not make this lookup
            ' case-insensitive. A zone text that is not found leaves cota at -1.
            Me.cota = Array.IndexOf(MConfiguracion.ZONAS_COTA, CalcularTextoZonaSegunCota(Z))
            entidadApoyo.GetListaPuntos(1).SetX(X)
            ' The top node must follow the base, otherwise a new Z would leave the pole with its
            ' old top and a wrong height. Example: a base at Z 120 with altura 12 puts the top at
            ' 132.
            entidadApoyo.GetListaPuntos(1).SetZ(Z + Me.altura) ' hay que actualizar la altura porque puede que se haya redefinido el punto inicial de la polilínea.
        End Sub


        Public Sub LiberarCatenarias()
            ' Slots are cleared, but the arrays keep their length.
            For i As Integer = 0 To Me.GetCatenariasIZQ().Count - 1
                catenariasIZQ(i) = Nothing
            Next

            For i As Integer = 0 To Me.GetCatenariasDER.Count - 1
                catenariasDER(i) = Nothing
            Next
        End Sub

        Public Sub LiberaTodosLosRecursos()
            entidadApoyo = Nothing
            comentarioGUI = Nothing
            denominacionGUI = Nothing
            punTopExistenteTrazado = Nothing
            cabezaApoyo = Nothing
            ' The catenaries are cleared slot by slot, so the arrays themselves stay allocated.
            Me.LiberarCatenarias()
        End Sub

        Public Function EsDeSuspension() As Boolean
            Return Me.funcion = 0
        End Function

        ''' <summary>
        ''' Establece un punto Topográfico del poste a partir
        ''' de apartirDeperfil=1 o a partir de Gabinete = 0. Reescribe el punto inicial 
        ''' y final dela entidad polilínea a partir de la altura del poste
        ''' </summary>
        ''' <param name="punTopExistenteTrazado">CPuntoTopografico desde El que se reescribe la coordenada X</param>
        ''' <remarks>
        ''' Hay que reescribir también las polígonas asociadas
        ''' al apoyo
        ''' </remarks>
        Public Sub SetPunTopExistenteTrazado(ByRef punTopExistenteTrazado As CPuntoTopografico)
            Me.punTopExistenteTrazado = punTopExistenteTrazado
            If punTopExistenteTrazado IsNot Nothing Then
                ' Passing Nothing clears the reference but leaves the pole's coordinates as they
                ' were.
                Me.SetCoordenadasPrimerNodoPerfil(punTopExistenteTrazado.GetCoordenadas().GetX, punTopExistenteTrazado.GetCoordenadas.GetZ) 'Pone las coodenadas del poste a partir del punto topográfico de la trazada
                'Sin embargo NO SE CALCULA ENCASTRAMIENTO NI SE HAN RECREADO LAS CEBEZAS DE APOYO. Esto es así porque se inuliria la información contenida en ralative a posibles puntos dibujados en la cadena de puntos ocn dxmil
            End If
        End Sub

        ''' <summary>
        ''' Dado un conductor devuelve la longitud del aislador de suspensión si el apoyo es de suspensión
        ''' </summary>
        ''' <param name="conductor"></param>
        ''' <remarks></remarks>
        Public Function CalcularL(ByRef conductor As Object) As Double
            ' Only suspension poles (funcion 0) add the insulator length, and any other function
            ' returns 0. conductor is late bound, so it must expose GetAisladorSuspension.
            If funcion = 0 Then
                Return conductor.GetAisladorSuspension().GetLongitud
            End If
            Return 0
        End Function


        ''' <summary>
        ''' Devuelve el valor de la distancia de seguridad
        ''' </summary>
        ''' <param name="F"></param>
        ''' <param name="L"></param>
        ''' <param name="KPrima"></param>
        ''' <param name="Dpp"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CalcularD(ByVal k As Double, ByVal F As Double, ByVal L As Double, ByVal KPrima As Double, ByVal Dpp As Double) As Double
            ' Safety distance D = k·√(F + L) + K'·Dpp. Example: k 0.6, F 4, L 0.5, K' 0.75 and Dpp
            ' 0.2 give 0.6·2.121 + 0.15 ≈ 1.42. F + L below zero gives NaN.
            Return k * Math.Sqrt(F + L) + KPrima * Dpp
        End Function

        ''' <summary>
        ''' Devuelve el valor de la distancia de seguridad
        ''' </summary>
        ''' <param name="F"></param>
        ''' <param name="L"></param>
        ''' <param name="U"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function CalcularD(ByVal k As Double, ByVal F As Double, ByVal L As Double, ByVal U As Double) As Double
            ' Same form, with U/150 as the second term. Example: k 0.6, F 4, L 0 and U 30 give 1.2
            ' + 0.2 = 1.4.
            Return k * Math.Sqrt(F + L) + U / 150
        End Function

        ''' <summary>
        ''' Devuelve el número del sentido.
        ''' </summary>
        ''' <returns>
        '''MConfiguracion.SENTIDO_CABLES(sentido)
        ''' </returns>
        ''' <remarks></remarks>
        Public Function GetIndexSentido() As Integer
            Return sentido
        End Function

        ''' <summary>
        ''' Devuelve el texto del sentido de los cables del apoyo
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>Los sentidos de los cables son:
        '''Puente, Dos amarres paralelos, Dos amarres cruzados, Tres amarres</remarks>
        Public Function GetTextSentido() As String
            Return MConfiguracion.SENTIDO_CABLES(sentido)
        End Function

        ''' <summary>
        ''' Establece el valor de la variable 'sentido'
        ''' </summary>
        ''' <param name="indexsentido"></param>
        ''' <remarks>
        '''Set MConfiguracion.SENTIDO_CABLES.i()
        ''' </remarks>
        Public Sub SetIndexSentido(ByVal indexsentido As Integer)
            sentido = indexsentido
        End Sub

        ''' <summary>
        ''' Metodo que se llama al modificar el tense, ya que hay q cambiar el tense en los
        ''' conductores y en los cables de tierra
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub ActualizaVectorPuntosCable()
            'se actualizan los esfuerzos
            For Each Cable As CPuntoCable In vectorPuntosCable
                ' vectorPuntosCable must be set and must hold no Nothing entries, since every
                ' element is called.
                Cable.RedimensionaEsfuerzos()
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Clase CCatenaria
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> Partial Public Class CCatenaria
        Private puntoOrigen As CPunto
        'punto inicial del subarco izquierdo de la parábola 
        'del subarco izquierdo (los valores X e Y son los minimos como parábolas 
        'ya que estan limitadas por hmin y Dmin
        Private puntoXMinIZQ As CPunto
        'punto final del subarco derecho de la parábola
        'del subarco derecho (los valores X e Y son los maximos
        'como parábolas limitadas por hmin y Dmin
        Private puntoXMaxDER As CPunto
        'vanoHO izquierdo
        Private vanoIZQ As Double
        'vano o vanoLC derecha
        Private vanoDer As Double
        'identificador de la catenaria
        Private IDGUI As Integer
        'color de la catenaria
        Private color As Integer
        'valor de la ksubíndice mínima de la catenaria
        Private kMinima As Double
        'valor de la ksubíndice máxima de la catenaria
        Private kMaxima As Double
        'linea de la altura mínima del conductor sobre el terreno
        'definida en la catenaria
        Private lineaAlturaMinima As CLinea = Nothing
        'texto que contiene la altura mínima del conductor sobre
        'el terreno definida en la catenaria
        Private textoAlturaMinima As CMTexto = Nothing
        'objeto texto que contiene los valores de las ksubindices 
        'elegidas en la catenaria.
        Private textoKCatenaria As CMTexto = Nothing
        'valor del desnivel
        Private desnivel As Double
        'valor de la zona a las que pertenece la catenaria
        Private zona As Integer
        'valor del vano
        Private vano As Double
        'posicion del canton, puede tomar los siguintes valores
        'IZQ, 0, DER
        Private posicionCanton As Integer
        'distancia entre los puntos extremos de las parábolas
        Private B As Double
        Private esKminima As Boolean = True
        'flecha asociada a la kcatenaria que se anota
        Private flechaMaxima = Nothing
        Private entidadCatSuperiorEnPlanta As CPolilinea = Nothing
        Private entidadCatInferiorEnPlanta As CPolilinea = Nothing
        'Si es preferente
        Private esPreferente As Boolean

        Private flechaMinima As CCondicionFlechaNL

        ''' <summary>
        ''' Constructor parametrizado de catenaria a partir de un punto y del vano
        ''' en parabólico
        ''' </summary>
        ''' <param name="xReal"></param>
        ''' <param name="zReal"></param>
        ''' <param name="kMinima"></param>
        ''' <param name="vano"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal xReal As Double, ByVal zReal As Double, ByVal kMinima As Double, ByVal vano As Double)
            puntoOrigen = New CPunto(xReal, 0, zReal)
            Me.kMinima = kMinima
            ' kMaxima stays at -1 until SetKMaxima is called.
            Me.kMaxima = -1
            ' A new catenary is symmetric: a vano of 100 puts the ends 50 to each side of xReal.
            vanoIZQ = vano / 2
            vanoDer = vano / 2
            Me.vano = vano
            puntoXMinIZQ = New CPunto(xReal - vanoIZQ, 0, zReal + Me.CalcularEjeZ(vanoIZQ))
            puntoXMaxDER = New CPunto(xReal + vanoDer, 0, zReal + Me.CalcularEjeZ(vanoDer))
            Me.color = 248
            Me.IDGUI = -1
            Me.zona = 0
            posicionCanton = -1
            ' New catenaries start on kMinima, which matches color 248. SetEsKMinima switches to
            ' color 2 for kMaxima.
            esKminima = True
            esPreferente = False
        End Sub

        ''' <summary>
        ''' Constructor por defecto
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' The default k comes from the general configuration.
            Me.New(MConfiguracionEjecutable.General.GetKElegida())
        End Sub

        Public Sub New(ByVal kMinima As Double)
            puntoOrigen = New CPunto
            Me.kMinima = kMinima
            Me.kMaxima = -1
            vanoIZQ = 0
            vanoDer = 0
            puntoXMinIZQ = New CPunto
            puntoXMaxDER = New CPunto
            Me.color = 248
            Me.IDGUI = -1
            Me.zona = 0
            Me.vano = 0
            posicionCanton = -1
            esKminima = True
            esPreferente = False
        End Sub

        ''' <summary>
        ''' Función que calcula las coordenadas del punto Minnimo de la catenaria y de forma que su vector tangente 
        ''' resultante de la intersección de la rácta que une los puntos extremos XMin en XMax sea prolongación del tramo recto de ambas.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub CalcularPuntoOrigenCatenariaAPartirDeNodosExtremos(Optional casoParticular As Boolean = False)
            Dim PenIZQ As CPunto = Me.puntoXMinIZQ
            Dim PenDER As CPunto = Me.puntoXMaxDER

            ' Identical ends would make the sinh in the denominator zero, so this case returns
            ' early and puts the origin on the shared point. casoParticular skips this check and
            ' goes straight to the formula.
            If Not casoParticular AndAlso PenIZQ.SonIguales(PenDER) Then
                SetPuntoOrigen(PenIZQ.GetX(), PenIZQ.GetZ(), True)
                Exit Sub
            End If
            ' The curve uses whichever k the catenary has selected. k must be non-zero, since
            ' every term below divides by it.
            Dim kutilizar As Double
            If GetEsKMinima() Then
                kutilizar = GetKMinima()
            Else
                kutilizar = GetKMaxima()
            End If
            ' Solves the catenary z = z0 + k·(cosh((x − x0)/k) − 1) through both ends. Subtracting
            ' the two end equations gives zIZQ − zDER = 2k·sinh((xIZQ + xDER −
            ' 2·x0)/(2k))·sinh((xIZQ − xDER)/(2k)), so this value is the sinh of the first
            ' factor's argument. Equal end heights give 0 here.
            Dim parametroAuxiliar As Double = (PenIZQ.GetZ() - PenDER.GetZ()) / (2 * (kutilizar)) * (1 / Math.Sinh((PenIZQ.GetX() - PenDER.GetX()) / (2 * (kutilizar))))
            ' Despite its name this is the X of the low point: x0 = (xIZQ + xDER − 2k·asinh(p))/2,
            ' with asinh written as Log(p + Sqrt(p² + 1)). Example: ends at x 0 and 100 with equal
            ' heights give p = 0 and x0 = 50.
            Dim Zo As Double = (PenIZQ.GetX() + PenDER.GetX() - 2 * (kutilizar) * Math.Log(parametroAuxiliar + Math.Sqrt(Math.Pow(parametroAuxiliar, 2) + 1))) / 2
            ' The low point's Z is worked back from the right end: z0 = zDER − k·(cosh((xDER −
            ' x0)/k) − 1). Example: k 500, right end at x 100, z 10, x0 50 give z0 = 10 −
            ' 500·(cosh(0.1) − 1) ≈ 7.50. False keeps both ends in place and recomputes the left
            ' and right spans from the new origin.
            SetPuntoOrigen(Zo, PenDER.GetZ() - (Math.Cosh((PenDER.GetX() - Zo) / (kutilizar)) - 1) * (kutilizar), False)

        End Sub

        ''' <summary>
        ''' Devuelve el punto origen de la catenaria
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetPuntoOrigen() As CPunto
            Return puntoOrigen
        End Function


        ''' <summary>
        ''' Reescribe la abcisa del punto Origen de la catenaria. 
        ''' </summary>
        ''' <param name="xReal">x a establecer</param>
        ''' <param name="Zreal">z a establecer</param>
        ''' <param name="modificaNodosExtremos">Boolean que indica si hay que modificar los nodos extremos</param>
        ''' <remarks>Si se modifican los nodos extremos se recalculan a partir de los vanos izquierdo y derecho;
        ''' si no, se recalculan los vanos a partir de los nodos extremos</remarks>
        Public Sub SetPuntoOrigen(ByVal xReal As Double, ByVal Zreal As Double, Optional modificaNodosExtremos As Boolean = True)
            puntoOrigen.SetX(xReal)
            puntoOrigen.SetZ(Zreal) 'Puede haber valores si se arrastra el punto origen de la catenaria debido a la selección de usuario


            ' True keeps the left and right spans and moves both ends. False keeps the ends and
            ' recomputes the spans. Example: ends at x 0 and 100 with the origin moved to 40 and
            ' False give spans of 40 and 60. Either way their sum, and so vano, is unchanged.
            If modificaNodosExtremos Then
                puntoXMinIZQ.SetX(xReal - vanoIZQ)
                puntoXMinIZQ.SetZ(Zreal + CalcularEjeZ(vanoIZQ))
                puntoXMaxDER.SetX(xReal + vanoDer)
                puntoXMaxDER.SetZ(Zreal + CalcularEjeZ(vanoDer))
            Else
                vanoIZQ = xReal - puntoXMinIZQ.GetX()
                vanoDer = puntoXMaxDER.GetX() - xReal
            End If
        End Sub
        ''' <summary>
        ''' Indica si la catenaria utiliza la kMinima como ksubindice de la catenaria
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetEsKMinima() As Boolean
            Return esKminima
        End Function

        ''' <summary>
        ''' Reescribe el valor de la propiedad que indica si se está usando la kMinima
        ''' </summary>
        ''' <param name="esKMinima"></param>
        ''' <remarks>True si se utiliza la kMínima. False si usamos la kMaxima</remarks>
        Public Sub SetEsKMinima(ByVal esKMinima As Boolean)
            Me.esKminima = esKMinima
            ' Color tracks the selected k, so drawings show which one is in use.
            If esKMinima Then
                Me.color = 248
            Else
                Me.color = 2
            End If
        End Sub


        ''' <summary>
        ''' Establece el punto Origen de la catenaria y reescribe los valores del vano de la izquieda y de la derecha
        ''' en función de los nuevos puntos de inicio y final.
        ''' </summary>
        ''' <param name="puntoOrigen">Punto origen a utilizar</param>
        ''' <remarks>El punto origen debe estar comprendido entre el XMIN Y XMaX de l acatauria</remarks>
        Public Sub SetPuntoOrigen(ByRef puntoOrigen As CPunto)
            Me.puntoOrigen = puntoOrigen
            ' An origin outside the two ends gives a negative span on that side.
            Me.vanoIZQ = puntoOrigen.GetX() - Me.GetXMinIZQ().GetX()
            Me.vanoDer = Me.GetXMaxDER().GetX() - puntoOrigen.GetX()
        End Sub

        ''' <summary>
        ''' Función que devuelve la kMinima de la catenaria
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetKMinima() As Double
            Return kMinima
        End Function

        ''' <summary>
        ''' Función que re-escribe el valor de la k Máxima de la catenaria
        ''' </summary>
        ''' <param name="kMaxima">Valor de k Máxima</param>
        ''' <remarks></remarks>
        Public Sub SetKMaxima(ByVal kMaxima As Double)
            Me.kMaxima = kMaxima
        End Sub

        Public Sub SetFlechaMaxima(ByVal flechaMaxima)
            Me.flechaMaxima = flechaMaxima
        End Sub

        Public Function GetFlechaMinima() As CCondicionFlechaNL
            Return flechaMinima
        End Function

        Public Sub SetFlechaMinima(flechaMinima As CCondicionFlechaNL)
            Me.flechaMinima = flechaMinima
        End Sub

        Public Function GetKMaxima() As Double
            Return kMaxima
        End Function
        ''' <summary>
        ''' Método que re-establece el valor de la kMinima de la catenaria
        ''' </summary>
        ''' <param name="KMinima">Nuevo valor de la kMinima</param>
        ''' <remarks></remarks>
        Public Sub SetKMinima(ByVal KMinima As Double)
            Me.kMinima = KMinima
        End Sub
        ''' <summary>
        ''' Método que re-establece el canton del que contiene a la catenaria.
        ''' </summary>
        ''' <param name="posicionCanton">MConfiguracion.POSICIONES_CATENARIA(i): IZQ, 0, DER</param>
        ''' <remarks></remarks>
        Public Sub SetPosicionCanton(ByVal posicionCanton As Integer)
            Me.posicionCanton = posicionCanton
        End Sub

        ''' <summary>
        ''' Método que devuelve la posición dentro del cantón de la catenaria:
        ''' 
        ''' </summary>
        ''' <returns>MConfiguracion.POSICIONES_CATENARIA(i): IZQ, 0, DER</returns>
        ''' <remarks></remarks>
        Public Function GetPosicionCanton() As Integer
            Return Me.posicionCanton
        End Function


        ''' <summary>
        ''' Devuelve el valor del desnivel de la catenaria
        ''' </summary>
        ''' <remarks></remarks>
        Public Function GetDesnivel() As Double
            Return Me.desnivel
        End Function

        ''' <summary>
        ''' Reescribe el valordel desnivel
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub SetDesnivel(ByVal desnivel As Double)
            Me.desnivel = desnivel
        End Sub

        ''' <summary>
        ''' Cálcula y actualiza el valor de la distancia entre los puntos extremos de la catenaria
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub CalcularB()
            ' B is the chord between the ends, sqrt(vano² + desnivel²). Example: vano 300 and
            ' desnivel 40 give B ≈ 302.65. B is not recomputed when vano or desnivel change, so
            ' this must be called again after setting them.
            Me.B = Math.Sqrt(Math.Pow(Me.vano, 2) + Math.Pow(desnivel, 2))
        End Sub

        Public Function GetB() As Double
            Return Me.B
        End Function

        Public Function GetIndexZona() As Integer
            Return zona
        End Function


        ''' <summary>
        ''' Devuelve la zonas a la que pertenece la catenaria segun la siguiente codificación:
        ''' A,B,C o U. A->0, B->1...
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>MConfiguracion.ZONAS(w)</remarks>
        Public Function GetTextZona() As String
            ' In NL mode the zone index reads the configured NL zone list, and an empty list gives
            ' an empty string. Otherwise it indexes ZONAS_COTA. An index beyond either list
            ' throws.
            If MConfiguracionEjecutable.General.EsModoNL Then
                If MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL.Count > 0 Then
                    Return (MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetZonasNL().Item(zona).getDenominacion)
                Else
                    Return ""
                End If
            Else
                Return MConfiguracion.ZONAS_COTA(zona)
            End If
        End Function

        ''' <summary>
        ''' Establece la zona a la que pertenece la catenaria segun la siguiente codificación:
        ''' A,B,C o U. A->0, B->1...
        ''' </summary>
        ''' <remarks>MConfiguracion.ZONAS(w)</remarks>
        Public Sub SetIndexZona(ByVal zona As Integer)
            Me.zona = zona
        End Sub

        Public Function GetXMinIZQ() As CPunto
            Return Me.puntoXMinIZQ
        End Function

        Public Sub SetXMinIZQ(ByVal xMinIZQ As Double, ByVal ZMinIZQ As Double)
            Me.puntoXMinIZQ.SetX(xMinIZQ)
            Me.puntoXMinIZQ.SetZ(ZMinIZQ)
            ' The left span is measured from the origin. Example: origin at x 30, left end at 0
            ' and a right span of 70 give vanoIZQ 30 and vano 100. Abs keeps vano positive if an
            ' end lies on the wrong side of the origin.
            Me.vanoIZQ = puntoOrigen.GetX - puntoXMinIZQ.GetX()
            vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub
        ''' <summary>
        ''' Métdo que re-escribe el punto mínimo de la catenaria a la izquierda y actualiza el valor del vano
        ''' </summary>
        ''' <param name="puntoXMinIZQ">Nuevo punto mínimo izquierdo</param>
        ''' <remarks></remarks>
        Public Sub SetXMinIZQ(ByRef puntoXMinIZQ As CPunto)
            Me.puntoXMinIZQ = puntoXMinIZQ
            Me.vanoIZQ = puntoOrigen.GetX - Me.puntoXMinIZQ.GetX()
            vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub


        Public Function GetXMaxDER() As CPunto
            Return Me.puntoXMaxDER
        End Function

        Public Sub SetLineaAlturaMinima(ByRef lineaAlturaMinima As CLinea)
            Me.lineaAlturaMinima = lineaAlturaMinima
        End Sub

        Public Sub SetTextoAlturaMinima(ByRef textoAlturaMinima As CMTexto)
            Me.textoAlturaMinima = textoAlturaMinima
        End Sub

        Public Sub SetTextoKCatenaria(ByRef textoKCatenaria As CMTexto)
            Me.textoKCatenaria = textoKCatenaria
        End Sub


        Public Sub SetXMaxDER(ByVal xMaxDER As Double, ByVal ZMaxDER As Double)
            Me.puntoXMaxDER.SetX(xMaxDER)
            Me.puntoXMaxDER.SetZ(ZMaxDER)
            ' Same rule as on the left: the right span is measured from the origin, and vano is
            ' the sum of both spans.
            Me.vanoDer = puntoXMaxDER.GetX - puntoOrigen.GetX()
            Me.vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub

        ''' <summary>
        ''' Métdo que re-escribe el punto máximo de la catenaria a la derecha y actualiza el valor del vano
        ''' </summary>
        ''' <param name="puntoXMaxDER">Nuevo punto máximo derecho</param>
        ''' <remarks></remarks>
        Public Sub SetXMaxDER(ByRef puntoXMaxDER As CPunto)
            Me.puntoXMaxDER = puntoXMaxDER
            Me.vanoDer = Me.puntoXMaxDER.GetX - puntoOrigen.GetX()
            Me.vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub

        Public Function GetColor() As Integer
            Return Me.color
        End Function


        Public Sub SetColor(ByVal color As Integer)
            Me.color = color
        End Sub


        Public Function GetIDGUI() As Integer
            Return IDGUI
        End Function

        Public Sub SetIDGUI(ByVal IDGUI As Integer)
            Me.IDGUI = IDGUI
        End Sub

        ''' <summary>
        ''' Devuvel el vano de la catenaria en parábolico
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetVano() As Double
            Return vano
        End Function

        ''' <summary>
        ''' Reescribe el vano de la catenaria
        ''' </summary>
        ''' <param name="vano"></param>
        ''' <remarks></remarks>
        Public Sub SetVano(ByVal vano As Double)
            Me.vano = vano
        End Sub


        Public Function GetEsPreferente() As Boolean
            Return esPreferente
        End Function


        Public Sub SetEsPreferente(ByVal esPreferente As Boolean)
            Me.esPreferente = esPreferente
        End Sub


        Public Sub SetVanoXDER(ByVal xReal)
            ' xReal is a distance from the origin, not an absolute X. The end's Z is the origin's
            ' Z plus the curve height at that distance.
            puntoXMaxDER.SetX(puntoOrigen.GetX() + xReal)
            puntoXMaxDER.SetZ(puntoOrigen.GetZ() + Me.CalcularEjeZ(xReal))
            Me.vanoDer = xReal
            Me.vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub

        Public Sub SetVanoXIZQ(ByVal xReal)
            ' Mirror of SetVanoXDER: the left end goes xReal to the left of the origin.
            puntoXMinIZQ.SetX(puntoOrigen.GetX() - xReal)
            puntoXMinIZQ.SetZ(puntoOrigen.GetZ() + Me.CalcularEjeZ(xReal))
            Me.vanoIZQ = xReal
            Me.vano = Math.Abs(vanoIZQ + vanoDer)
        End Sub

        Public Function GetLineaAlturaMinima() As CLinea
            Return lineaAlturaMinima
        End Function


        Public Function GetTextoAlturaMinima() As CMTexto
            Return textoAlturaMinima
        End Function


        Public Function GetTextoKCatenaria() As CMTexto
            Return textoKCatenaria
        End Function
        ''' <summary>
        ''' Crea la LineaAlturaMinima y el Texto correctamente
        ''' </summary>
        ''' <param name="primerNodo">Primer nodo del poste</param>
        ''' <param name="alturaMinima">Altrua mínima</param>
        ''' <remarks></remarks>
        Public Sub CrearLineaYTextoAlturaMinima(ByRef primerNodo As CPunto, ByVal alturaMinima As Double)
            ' The line and text are created on the first call only. Later calls restyle and
            ' reposition the same objects, and the text takes the current height.
            If lineaAlturaMinima Is Nothing Then
                lineaAlturaMinima = New CLinea("[LINE]")
            End If
            If textoAlturaMinima Is Nothing Then
                textoAlturaMinima = New CMTexto("[MTEXT]", CStr(Math.Round(alturaMinima, 2)))
            Else
                textoAlturaMinima.SetTexto(CStr(Math.Round(alturaMinima, 2)))
            End If
            lineaAlturaMinima.SetPuntoInicial(primerNodo)
            lineaAlturaMinima.SetAltura(alturaMinima)
            lineaAlturaMinima.SetColor(3)
            textoAlturaMinima.SetColor(248)
            ' The label sits halfway up the minimum-height line. Example: a base at Z 100 with
            ' alturaMinima 7 puts it at Z 103.5.
            textoAlturaMinima.SetPosicion(New CPunto(primerNodo.GetX, 0, primerNodo.GetZ + (alturaMinima / 2)))
        End Sub
        ''' <summary>
        ''' Obtiene el texto de la K catenaria
        ''' </summary>
        ''' <returns>un Texto con k=40 y si es de NL k(---)=40, donde esta 
        ''' escrita la condicion</returns>
        Private Function ObtenerTextoKCatenariaNL() As String
            ' kMinima is labelled with the maximum-sag condition and kMaxima with the minimum-sag
            ' one. Without the matching condition the label is just "K=" and the value. Math.Round
            ' uses banker's rounding, so 40.5 becomes 40.
            If esKminima AndAlso flechaMaxima IsNot Nothing Then
                'nos aseguramos que la que elegimos es la flecha maxima y tenemos una flecha maxima
                Return String.Format("K({0})=", ResumenCondicionFlecha(flechaMaxima)) & Math.Round(kMinima, 0)
            ElseIf Not esKminima AndAlso flechaMinima IsNot Nothing Then
                'Seleccionamos la kmaxima y tenemos una flecha minima
                Return String.Format("K({0})=", ResumenCondicionFlecha(flechaMinima)) & Math.Round(kMaxima, 0)
            Else 'si no hay ninguna flecha, como son t y h
                Return "K=" & Math.Round(If(esKminima, kMinima, kMaxima), 0)
            End If
        End Function


        ''' <summary>
        ''' Obteine el texto a anotar de la K de condiciones tendido modificada
        ''' </summary>
        ''' <returns></returns>
        Private Function ObtenerTextoKCatenaria() As Object
            Dim ksubindices As String = ""
            ' Without a maximum-sag condition the label is a plain "K=" and the value, whichever k
            ' is selected.
            If flechaMaxima IsNot Nothing Then
                If esKminima Then
                    'nos aseguramos que la que elegimos es la flecha maxima y tenemos una flecha maxima
                    ksubindices = String.Format("K({0})=", ResumenCondicionFlecha(flechaMaxima)) & Math.Round(kMinima, 0)
                Else
                    Dim c As CCondicionTraccionOFlechasOTendidoOAngDesvCad = Nothing
                    Dim svFc As CVisualizacionFlechasCatenarias = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetVisualizacionFlechasCatenarias()
                    ' When the minimum-sag display flag is off, the label uses a condition built
                    ' from the configured temperature and ice with zero wind. Otherwise it uses
                    ' the first condition listed for the catenary's zone.
                    If Not svFc.GetSelFlechaMinima() Then 'si no esta activada mostrar la flecha minima
                        c = New CCondicionTraccionOFlechasOTendidoOAngDesvCad()
                        c.SetViento(0)
                        c.SetTemperatura(svFc.GetCatTempFlechaMin())
                        c.SetHielo(svFc.GetCatHieloFlechaMin())
                    Else
                        ' Zone indexes 0, 1 and 2 map to the A, B and C lists, and any other index
                        ' uses the U list. Each list must hold at least one condition, since item
                        ' 0 is read.
                        Select Case zona
                            Case 0
                                c = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaA()(0)
                            Case 1
                                c = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaB()(0)
                            Case 2
                                c = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaC()(0)
                            Case Else
                                c = MConfiguracionEjecutable.General.GetParametrosDeCalculo.GetCondicionesFlechaMinima.GetListaTraccionOFlechasOTendidoOAngDesvCadZonaU()(0)
                        End Select
                    End If
                    ksubindices = String.Format("K({0})=", ResumenCondicionFlecha(c)) & Math.Round(kMaxima, 0)
                End If
            Else
                ksubindices = "K=" & Math.Round(If(esKminima, kMinima, kMaxima), 0)
            End If
            Return ksubindices
        End Function
    End Class

End Module
