Option Compare Text
Option Explicit On

Partial Public Module MClases_Genericas

    Partial Public Class CCanada
        Inherits CCarretera

        ''' <summary>
        ''' Only the base structures are cleared, because CCanada adds no fields of its own.
        ''' </summary>
        Public Overrides Sub VaciaEstructurasTemporales()
            Call MyBase.VaciaEstructurasTemporales()
        End Sub

        'Realizará una copia del objeto, haciendo versiones diferentes de los mismos
        Public Function Clonar() As CCanada
            ' CCanada adds no fields, so copying the base properties is the whole copy.
            Dim canada As CCarretera = New CCanada()

            ' The result is cast back to CCanada, which throws InvalidCastException if
            ' ClonarPropiedadesBase returns an object of another type.
            Return CType(ClonarPropiedadesBase(canada), CCanada)
        End Function
    End Class

    <Serializable()> _
    Public Class CFerrocarrilNOElectrificado
        Inherits CCarretera

        ''' <summary>
        ''' Kept private so that only Clonar can build the empty instance that receives the copied
        ''' properties.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
        End Sub

        Public Overrides Sub VaciaEstructurasTemporales()
            Call MyBase.VaciaEstructurasTemporales()
        End Sub

        ''' <summary>
        ''' A clon passed in is filled instead of a new object, so it must be a CCarretera or
        ''' derived type, or the CType below throws InvalidCastException.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CFerrocarrilNOElectrificado()
            End If

            Return ClonarPropiedadesBase(CType(clon, CCarretera))
        End Function
    End Class

    <Serializable()> _
    Public Class CFerrocarrilElectrificado
        Inherits CCarretera

        Private alturaMaximaConductorLinea As Double
        Private listadoEntidadesCirculosPerfil As List(Of CCirculo)

        ''' <summary>
        ''' The list is created here as well, because Clonar adds entries to the clone's list
        ''' straight after building it with this constructor.
        ''' </summary>
        Private Sub New()
            listadoEntidadesCirculosPerfil = New List(Of CCirculo)()
        End Sub

        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String,
                       distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
            listadoEntidadesCirculosPerfil = New List(Of CCirculo)()
        End Sub

        Public Sub SetAlturaMaximaConductorLinea(ByRef alturaMaximaConductorLinea As Double)
            Me.alturaMaximaConductorLinea = alturaMaximaConductorLinea
        End Sub

        Public Function GetAlturaMaximaConductorLinea() As Double
            Return alturaMaximaConductorLinea
        End Function

        Public Overrides Sub VaciaEstructurasTemporales()
            Call MyBase.VaciaEstructurasTemporales()
        End Sub

        ''' <summary>
        ''' This is the live list, so callers that add or remove entries change this crossing
        ''' directly.
        ''' </summary>
        Public Function GetListadoEntidadesCirculosPerfil() As List(Of CCirculo)
            Return listadoEntidadesCirculosPerfil
        End Function

        Public Sub InsertarEntidadCirculoPerfil(ByRef circulo As CCirculo)
            Call listadoEntidadesCirculosPerfil.Add(circulo)
        End Sub

        Public Sub VaciarListadoEntidadesCirculoPerfil()
            ' Each circle is emptied before the list is cleared, because after Clear this object
            ' no longer holds the entries to reach them.
            For Each entidadCirculo As CCirculo In listadoEntidadesCirculosPerfil
                entidadCirculo.VaciaEntidad()
            Next
            Call listadoEntidadesCirculosPerfil.Clear()
        End Sub

        ''' <summary>
        ''' When clon is passed in, it must be a CFerrocarrilElectrificado, since the fields below
        ''' are set through CType to that class.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CFerrocarrilElectrificado()
            End If

            ' The return value is not used, and clon itself is returned at the end with the base
            ' fields and the fields below set on it.
            Call ClonarPropiedadesBase(CType(clon, CCarretera))

            CType(clon, CFerrocarrilElectrificado).alturaMaximaConductorLinea = alturaMaximaConductorLinea
            ' The clone gets its own list, but its entries are added as they are, without calling
            ' Clonar on each circle.
            For Each circulo As CCirculo In listadoEntidadesCirculosPerfil
                CType(clon, CFerrocarrilElectrificado).listadoEntidadesCirculosPerfil.Add(circulo)
            Next

            Return clon
        End Function
    End Class

    <Serializable()> _
    Public Class CEdificio
        Inherits CCruzMadre

        Private anchuraCruzEnTrazado As Double
        Private anchuraCruz As Double
        Private chequeoAnchura As Boolean
        Private esCubiertaAccesible As Boolean
        Private alturaMaximaBajoLaLinea As Double

        ''' <summary>
        ''' Fields keep their defaults (0 and False) here, and Clonar then overwrites all three.
        ''' </summary>
        Private Sub New()
        End Sub

        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
            Me.anchuraCruzEnTrazado = 0
            Me.alturaMaximaBajoLaLinea = 0
            Me.esCubiertaAccesible = False
        End Sub

        Public Function GetAnchuraCruzEnTrazado() As Double
            Return anchuraCruzEnTrazado
        End Function

        Public Sub SetAnchuraCruzEnTrazado(anchuraCruzEnTrazado As Double)
            Me.anchuraCruzEnTrazado = anchuraCruzEnTrazado
        End Sub

        Public Function GetAnchuraCruz() As Double
            Return Me.anchuraCruz
        End Function

        Public Sub SetAnchuraCruz(ByVal anchuraCruz As Double)
            Me.anchuraCruz = anchuraCruz
        End Sub

        Public Function GetChequeoAnchura() As Boolean
            Return chequeoAnchura
        End Function

        Public Sub SetChequeoAnchura(ByVal chequeoAnchura As Boolean)
            Me.chequeoAnchura = chequeoAnchura
        End Sub

        ''' <summary>
        ''' Any non-zero value means the roof is accessible, so 0 gives False and 1 or -1 gives
        ''' True.
        ''' </summary>
        Public Sub SetEsCubiertaAccesible(ByRef esCubiertaAccesible As Double)
            Me.esCubiertaAccesible = (esCubiertaAccesible <> 0)
        End Sub

        Public Function GetEsCubiertaAccesible() As Boolean
            Return esCubiertaAccesible
        End Function

        Public Sub SetAlturaMaximaBajoLaLinea(ByRef alturaMaximaBajoLaLinea As Double)
            Me.alturaMaximaBajoLaLinea = alturaMaximaBajoLaLinea
        End Sub

        Public Function GetAlturaMaximaBajoLaLinea() As Double
            Return alturaMaximaBajoLaLinea
        End Function

        ''' <summary>
        ''' Only border1Tmp is cleared, and the base override is not called from here.
        ''' </summary>
        Public Overrides Sub VaciaEstructurasTemporales()
            Call border1Tmp.Clear()
        End Sub

        ''' <summary>
        ''' When clon is passed in, it must be a CEdificio, or the CType casts below throw
        ''' InvalidCastException.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CEdificio()
            End If

            Call ClonarPropiedadesBase(clon)

            CType(clon, CEdificio).anchuraCruzEnTrazado = Me.anchuraCruzEnTrazado
            CType(clon, CEdificio).anchuraCruz = Me.anchuraCruz
            CType(clon, CEdificio).chequeoAnchura = Me.chequeoAnchura
            CType(clon, CEdificio).esCubiertaAccesible = Me.esCubiertaAccesible
            CType(clon, CEdificio).alturaMaximaBajoLaLinea = Me.alturaMaximaBajoLaLinea

            Return clon
        End Function
    End Class

    <Serializable()> _
    Public Class CCruzGenerico
        Inherits CCruzMadre

        Private anchuraCruzEnTrazado As Double

        Private Sub New()
        End Sub

        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
            anchuraCruzEnTrazado = 0
        End Sub

        Public Function GetAnchuraCruzEnTrazado() As Double
            Return anchuraCruzEnTrazado
        End Function

        Public Sub SetAnchuraCruzEnTrazado(anchuraCruzEnTrazado As Double)
            Me.anchuraCruzEnTrazado = anchuraCruzEnTrazado
        End Sub

        ''' <summary>
        ''' Only border1Tmp is cleared, and the base override is not called from here.
        ''' </summary>
        Public Overrides Sub VaciaEstructurasTemporales()
            Call border1Tmp.Clear()
        End Sub

        ''' <summary>
        ''' When clon is passed in, it must be a CCruzGenerico, or the CType cast below throws
        ''' InvalidCastException.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CCruzGenerico()
            End If

            Call ClonarPropiedadesBase(clon)

            CType(clon, CCruzGenerico).anchuraCruzEnTrazado = Me.anchuraCruzEnTrazado

            Return clon
        End Function
    End Class


    <Serializable()> _
    Partial Public Class CApoyo

        ''' <summary>
        ''' Representación gráfica propia del apoyo
        ''' </summary>
        Private entidadApoyo As CPolilinea

        ''' <summary>
        ''' Punto topográfico de la Isla Trazado el cual el apoyo tiene como coordenada
        ''' </summary>
        Private punTopExistenteTrazado As CPuntoTopografico

        Private catenariasIZQ As CCatenaria()
        Private catenariasDER As CCatenaria()


        ''' <summary>
        ''' Altura del apoyo
        ''' </summary>
        Private altura As Double

        ''' <summary>
        ''' Cota del apoyo (necestaria para el perfil)
        ''' </summary>
        Private cota As Integer

        ''' <summary>
        ''' Función del poste (es el tipo de apoyo)
        ''' </summary>
        Private funcion As Integer

        ''' <summary>
        ''' Denominación o identificador del apoyo
        ''' </summary>
        Private denominacion As String
        Private denominacionGUI As CMTexto

        ''' <summary>
        ''' Indica si el apoyo es 0: normalas o 1: reforzado
        ''' </summary>
        Private seguridad As Integer

        ''' <summary>
        ''' Indica el circuito predominante respecto a la posición del apoyo
        ''' </summary>
        Private circuitoPredominante As Integer

        Private armado As Integer

        ''' <summary>
        ''' Número de circuitos del apoyo
        ''' </summary>
        Private N As Double

        ''' <summary>
        ''' Tipo de terreno donde esta colocado el apoyo
        ''' </summary>
        Private kTerreno As Integer
        Private alfaTerreno As Double
        Private sigmaTerreno As Double

        Private distanciaEntreFasesMaxima As Double

        ''' <summary>
        ''' Distancias entre cada par de circuitos consecutivos
        ''' </summary>
        Private vectorDistanciasEntreFasesIZQ As Double()
        Private vectorDistanciasEntreFasesDER As Double()

        Private vectorPuntosCable As CPuntoCable()

        Private h As Double
        Private a As Double
        Private c As Double
        Private g As Double
        Private b As Double
        Private j As Double

        Private cabezaApoyo As CPolilinea()

        Private comentarioGUI As CMTexto
        Private comentario As String

        Private vectorAbaniqueo As Integer()
        Private ab_minimaDistancia As Double
        Private ab_posXMinimaDistancia As Double
        Private ab_distanciaMitadVano As Double

        ''' <summary>
        ''' Datatable que contienen los aoyos elegidos para acceder a otro poste con un determinado nivel de ruido, 
        ''' sólo será usado por el adjunto, no tiene utilidad cuando se repasa un poste en el software
        ''' </summary>
        Private dataTableApoyosSeleccionados As DataTable

        ''' <summary>
        ''' Iindex que contine el index del apoyo seleccionado, por defecto contiene el valor -1
        ''' </summary>
        Private indexApoyoSeleccionado As Integer

        Private distMinFases As Double

        ''' <summary>
        ''' Sentido de la canalización para ver
        ''' </summary>
        Private sentido As Integer

        ''' <summary>
        ''' Atributo que contiene el ancho de la crueta
        ''' </summary>
        Private anchoCabeza As Double

        ''' <summary>
        ''' Atirbuto bool que indica si el apoyo se abanica de manera automática o manual
        ''' </summary>
        Private abaniqueoAutomatico As Boolean

        ''' <summary>
        ''' Entidad que contine datos para que NO se pierda el apoyo elegido cuando se produce un cambio de perfil u otro tipo 
        ''' de evento que afecte al apoyo seleccionado.
        ''' </summary>
        Private datosTemporalesApoyoElegido As CDatosTemporalesApoyoElegido

        Private indexTipoFuncionNL As Integer
        Private alturaUtilInicialApoyoElegido As Double

        ''' <summary>
        ''' Bandera: Todos los cables pasarán al siguiente apoyo
        ''' </summary>
        Private banderaTextoGUI As CMTexto
        Private bandera1PerfilGUI As CPolilinea
        Private bandera1RellenoGUI As CPolilinea
        Private bandera2PerfilGUI As CPolilinea
        Private bandera2RellenoGUI As CPolilinea

        'Coordenadas UTM del apoyo (Simplificación a UTM's reales del apoyo, de topográfico a UTM's reales
        'a la hora de detectar cercania de apoyos en una renovación)
        Private coordenadasPlanta As CPunto

        'Booleano, permitirSeleccionarApoyo, permite usar el apoyo para seleccionar cuando se está insertando un cruce en la
        'clase CCruce
        Private permitirSeleccionarApoyo As Boolean

        'NL
        Private distanciaAMasa As Double

        Private vectorDistanciasEntreFasesHorIZQ As Double()
        Private vectorDistanciasEntreFasesVerIZQ As Double()

        Private vectorDistanciasEntreFasesHorDER As Double()
        Private vectorDistanciasEntreFasesVerDER As Double()

        Private distanciaEntreFasesMaxHor As Double
        Private distanciaEntreFasesMaxVer As Double

        Private cumplirAnguloProteccion As Boolean

        'Nl modo 3
        Private vectorPorcentajes As Double()

        ''' <summary>
        ''' This constructor gives the polyline two empty points and creates no cable points, colour
        ''' or GUI text, unlike the full constructor.
        ''' </summary>
        Public Sub New()
            entidadApoyo = Nothing
            punTopExistenteTrazado = Nothing
            denominacion = ""
            denominacionGUI = Nothing
            cabezaApoyo = Nothing
            comentarioGUI = Nothing
            comentario = ""

            dataTableApoyosSeleccionados = Nothing
            'Por defecto no hay apoyos seleccionados
            indexApoyoSeleccionado = -1

            abaniqueoAutomatico = True
            datosTemporalesApoyoElegido = Nothing
            permitirSeleccionarApoyo = False

            ' The polyline always has exactly two points, with the base at index 0 and the head at
            ' index 1.
            entidadApoyo = New CPolilinea("[LWPOLYLINE]")
            coordenadasPlanta = New CPunto()
            With entidadApoyo
                .InsertarPunto(New CPunto())         'La base del apoyo
                .InsertarPunto(New CPunto())         'La cabeza del apoyo
            End With

            'Por defecto el apoyo es una alineación
            If MConfiguracionEjecutable.General.EsModoNL() Then
                ' In NL mode the default index is kept in indexTipoFuncionNL and funcion is taken
                ' from the NL table; otherwise the default constant is stored as the function
                ' itself.
                indexTipoFuncionNL = MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT
                funcion = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(indexTipoFuncionNL).GetFuncion()
            Else
                funcion = MConfiguracion.INDEX_FUNCION_APOYO_DEFAULT
            End If

            cota = 0
            ' With implicit conversion the integer is stored as the string "-1".
            denominacion = -1
            seguridad = 0
            altura = 0          'Por defecto se da una altura de cero para no crear puntos topograficos de cables de montaje

            distanciaEntreFasesMaxima = -1
            distanciaEntreFasesMaxHor = -1
            distanciaEntreFasesMaxVer = -1

            'Sentido por defecto
            sentido = MConfiguracionEjecutable.General.GetDatosGenerales().GetIndexSentido()

            'Bit por defecto 
            cumplirAnguloProteccion = True
        End Sub

        ''' <summary>
        ''' Constructor del apoyo
        ''' </summary>
        Public Sub New(ByRef coordenada As CPunto, altura As Double, funcion As Integer, esReforzado As Boolean,
                       ByRef punTop As CPuntoTopografico, circuitoPredominante As Integer, armado As Integer,
                       kTerreno As Integer,
                       alfaTerreno As Double, sigmaTerreno As Double, denominacion As String,
                       sentido As Integer)
            entidadApoyo = Nothing
            punTopExistenteTrazado = Nothing
            Me.denominacion = ""
            denominacionGUI = Nothing
            cabezaApoyo = Nothing
            comentarioGUI = Nothing
            comentario = ""

            dataTableApoyosSeleccionados = Nothing
            'Por defecto no hay apoyos seleccionados
            indexApoyoSeleccionado = -1

            abaniqueoAutomatico = True
            datosTemporalesApoyoElegido = Nothing
            permitirSeleccionarApoyo = False

            entidadApoyo = New CPolilinea("[LWPOLYLINE]")
            coordenadasPlanta = New CPunto()
            ' Only this constructor sets the line weight, the line type and the open polyline.
            entidadApoyo.SetGrosorLinea(0.4)
            entidadApoyo.SetTipoLinea("Continuous")
            entidadApoyo.SetCerrado(False)
            Me.altura = altura
            ' In NL mode the funcion argument is an index into the NL table, so the index and the
            ' looked-up function are stored separately.
            If MConfiguracionEjecutable.General.EsModoNL() Then
                indexTipoFuncionNL = funcion
                Me.funcion = MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetTiposYFuncionesApoyosNL(
                    funcion).GetFuncion()
            Else
                Me.funcion = funcion
            End If
            Me.circuitoPredominante = circuitoPredominante
            Me.armado = armado
            Me.kTerreno = kTerreno
            Me.alfaTerreno = alfaTerreno
            Me.sigmaTerreno = sigmaTerreno
            Me.sentido = sentido

            ' This follows the seguridad convention where 0 is normal and 1 is reinforced.
            If esReforzado Then
                seguridad = 1
            Else
                seguridad = 0
            End If

            Me.denominacion = denominacion

            'Por defecto siempre estará a true excepto cuando en un apoyo especial añado un vano de alta velocidad general o a
            'smv en una catenariaAux
            cumplirAnguloProteccion = True

            'A partir de la cnf obtenemos la distMinFases
            distMinFases = MConfiguracionEjecutable.General.GetDatosGenerales().GetDistMinFases()

            'Asigno a la entidad de un apoyo lso valores geométricos que le correspondan
            Call entidadApoyo.InsertarPunto(coordenada)
            ' The head sits straight above the base at the base Z plus the height, so a base at Z
            ' 250.0 with altura 12.0 gives a head at Z 262.0.
            Call entidadApoyo.InsertarPunto(
                New CPunto(coordenada.GetX(), coordenada.GetY(), coordenada.GetZ() + altura))

            punTopExistenteTrazado = punTop

            Call EstablecerColorApoyo()
            'Creo los puntos de cables de montaje por defecto para el apoyo
            Call CrearPuntosCablesMontaje()

            'Creo la denominación y las banderas GUI
            Call CrearOActualizarPosicionTextoDenominacionGUI()
        End Sub

        Public Function GetVectorPorcentajes() As Double()
            Return Me.vectorPorcentajes
        End Function

        ''' <summary>
        ''' Obtiene la distancia entre la mínima de circuitos a masa en Alta
        ''' </summary>
        ''' <returns>double</returns>
        Public Function GetDistanciaAMasa() As Double
            Return Me.distanciaAMasa
        End Function

        ''' <summary>
        ''' Establece la distancia entre la mínima de circuitos a masa en Alta
        '''   Si la distancia enviada por referencia es menor a la 
        '''   distancia mínima entonces la distancia mínima la guardo
        '''   Se permitiran distancias menores que la mínima en sobreelevación de circuitos
        ''' </summary>
        Public Sub SetDistanciaAMasa(distanciaAMasa As Double)
            ' The clamp only applies when the minimum-distance condition of entry 0 of the NL
            ' angle table is enabled. For example, with a minimum of 0.5, passing 0.3 stores 0.5;
            ' with the condition off, 0.3 is stored.
            If (MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetAnguloDesvioCadenaNL(0).EsCondicionDistMinAMasa() AndAlso
                distanciaAMasa < MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetAnguloDesvioCadenaNL(0).GetDistMinAMasa()) Then
                Me.distanciaAMasa = _
                    MConfiguracionEjecutable.General.GetParametrosDeCalculo().GetAnguloDesvioCadenaNL(0).GetDistMinAMasa()
            Else
                Me.distanciaAMasa = distanciaAMasa
            End If
        End Sub

        ''' <summary>
        ''' Obtiene si se deberá cumplir la relación pendiente o apantallamiento para esta catenaria
        ''' </summary>
        ''' <returns>Bit</returns>
        Public Function GetCumplirAnguloProteccion() As Boolean
            Return cumplirAnguloProteccion
        End Function

        ''' <summary>
        ''' Establece si se deberá tener en cuenta la distancia mínima entre par de conductores o no
        ''' </summary>
        Public Sub SetCumplirAnguloProteccion(cumplirAnguloProteccion As Double)
            ' Any non-zero value means True.
            Me.cumplirAnguloProteccion = (cumplirAnguloProteccion <> 0)
        End Sub

        'GETTER DE LAS COORDENADAS UTM REALES SIMPLIFICADAS CON COTA APRIORI
        'Establecemos el atributo por referencia
        Public Sub SetCoordenadasPlanta(ByRef coordenadasPlanta As CPunto)
            Me.coordenadasPlanta = coordenadasPlanta
        End Sub

        'Obtenemos las coordenadas UTM reales simplificadas
        Public Function GetCoordenadasPlanta() As CPunto
            Return coordenadasPlanta
        End Function

        Public Sub SetPermitirSeleccionarApoyo(permitirSeleccionarApoyo As Boolean)
            Me.permitirSeleccionarApoyo = permitirSeleccionarApoyo
        End Sub

        Public Function GetPermitirSeleccionarApoyo() As Boolean
            Return permitirSeleccionarApoyo
        End Function

        ''' <summary>
        ''' Se sitúan los puntoCable a sus respectivos valores iniciales como si el apoyo especial no se ubicara en el perfil.
        ''' </summary>
        Public Sub ResetearPuntosCablesEnApoyoEspecial()

            Dim camposPuntoCable As CCamposPuntoCableApoyoEspecial
            Dim puntoCable As CPuntoCable

            ' vectorPuntosCable must not be Nothing here, or Count() throws ArgumentNullException.
            For i As Integer = 0 To vectorPuntosCable.Count() - 1

                puntoCable = vectorPuntosCable(i)

                If EsApoyoEspecial() Then

                    ' Existing special fields are reused and overwritten, and new ones are created
                    ' only when none exist yet.
                    If puntoCable.GetCamposApoyoEspecial() Is Nothing Then
                        camposPuntoCable = New CCamposPuntoCableApoyoEspecial
                    Else
                        camposPuntoCable = puntoCable.GetCamposApoyoEspecial()
                    End If

                    'Le seteo la posición del puntoCable
                    camposPuntoCable.SetPosConductorAnterior(puntoCable.GetPosConductorAnterior())
                    camposPuntoCable.SetPosConductorPosterior(puntoCable.GetPosConductorPosterior())
                    camposPuntoCable.SetPosConductorDerivacion(-1)

                    'Actualizo las catenarias
                    'Vano, Desnivel
                    If Not GetCatenariaIZQ(-2) Is Nothing Then
                        camposPuntoCable.SetVanoAnterior(
                            GetCatenariaIZQ(-2).GetVano())
                        ' The previous span's drop is stored with its sign flipped, while the next
                        ' span's drop keeps its sign.
                        camposPuntoCable.SetDesnivelAnterior(
                            -1 * GetCatenariaIZQ(-2).GetDesnivel())
                    Else
                        ' Without a catenary on that side, the span and the drop are reset to 0.
                        camposPuntoCable.SetVanoAnterior(0)
                        camposPuntoCable.SetDesnivelAnterior(0)
                    End If

                    If Not GetCatenariaDER(-2) Is Nothing Then
                        camposPuntoCable.SetVanoPosterior(
                            GetCatenariaDER(-2).GetVano())
                        camposPuntoCable.SetDesnivelPosterior(
                            GetCatenariaDER(-2).
                                GetDesnivel()
                            )
                    Else
                        camposPuntoCable.SetVanoPosterior(0)
                        camposPuntoCable.SetDesnivelPosterior(0)
                    End If

                    camposPuntoCable.SetVanoDerivacion(0)
                    camposPuntoCable.SetDesnivelDerivacion(0)

                    'Actualizo la componente sexagesimal
                    If EsDeAngulo() Then
                        ' For an angle support with a deviation of 20, the previous angle is 10
                        ' and the next angle is 170; a straight support always gets 180 and 0.
                        camposPuntoCable.SetAnguloPosteriorSex(180 - (GetAnguloSexDesvio() / 2))
                        camposPuntoCable.SetAnguloAnteriorSex(GetAnguloSexDesvio() / 2)
                    Else
                        camposPuntoCable.SetAnguloAnteriorSex(180)
                        camposPuntoCable.SetAnguloPosteriorSex(0)
                    End If
                    camposPuntoCable.SetAnguloDerivacionSex(0)

                    'Seteo la posición de la cereceta a la posición que le corresponde la función definida por defecto
                    camposPuntoCable.SetPosCruceta(Array.IndexOf(MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES,
                                                                 MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES(0))
                        )
                    ' The fields are set back on the cable point even when they were already
                    ' attached, so both paths end the same way.
                    puntoCable.SetCamposApoyoEspecial(camposPuntoCable)
                Else
                    'Borro la representación del apoyo especial de no tenerla 
                    puntoCable.SetCamposApoyoEspecial(Nothing)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Permite restaurar los puntoCable y catenarias a su valor inicial respecto del apoyo original dado por el cliente.
        ''' </summary>
        ''' <param name="posPuntoCable"></param>
        Public Sub RestaurarCampoEspecialEnPuntoCable(posPuntoCable As Integer)

            Dim camposPuntoCable As CCamposPuntoCableApoyoEspecial
            Dim puntoCable As CPuntoCable

            Dim catIZQ As CCatenaria
            Dim catDER As CCatenaria

            ' posPuntoCable must be a valid index into vectorPuntosCable, and only that one cable
            ' point is restored.
            puntoCable = vectorPuntosCable(posPuntoCable)

            ' Unlike ResetearPuntosCablesEnApoyoEspecial, this does not check EsApoyoEspecial and
            ' always leaves special fields on the cable point.
            If puntoCable.GetCamposApoyoEspecial() Is Nothing Then
                Call puntoCable.SetCamposApoyoEspecial(New CCamposPuntoCableApoyoEspecial())
            End If

            camposPuntoCable = puntoCable.GetCamposApoyoEspecial()

            'Le seteo la posición del puntoCable
            camposPuntoCable.SetPosConductorAnterior(puntoCable.GetPosConductorAnterior())
            camposPuntoCable.SetPosConductorPosterior(puntoCable.GetPosConductorPosterior())
            camposPuntoCable.SetPosConductorDerivacion(-1)

            'Actualizo las catenarias
            'Vano, Desnivel
            catIZQ = GetCatenariaIZQ(-2)
            ' Without a catenary on this side, the earlier span and drop are kept, not set to 0 as
            ' in ResetearPuntosCablesEnApoyoEspecial.
            If Not catIZQ Is Nothing Then
                camposPuntoCable.SetVanoAnterior(catIZQ.GetVano())
                ' The previous span's drop is stored with its sign flipped, while the next span's
                ' drop keeps its sign.
                camposPuntoCable.SetDesnivelAnterior(-1 * catIZQ.GetDesnivel())
            End If

            catDER = GetCatenariaDER(-2)
            If Not catDER Is Nothing Then
                camposPuntoCable.SetVanoPosterior(catDER.GetVano())
                camposPuntoCable.SetDesnivelPosterior(catDER.GetDesnivel())
            End If

            camposPuntoCable.SetVanoDerivacion(0)
            camposPuntoCable.SetDesnivelDerivacion(0)

            'Actualizo la componente sexagesimal
            If EsDeAngulo() Then
                ' For an angle support with a deviation of 20, the previous angle is 10 and the
                ' next angle is 170; a straight support always gets 180 and 0.
                camposPuntoCable.SetAnguloPosteriorSex(180 - (GetAnguloSexDesvio() / 2))
                camposPuntoCable.SetAnguloAnteriorSex(GetAnguloSexDesvio() / 2)
            Else
                camposPuntoCable.SetAnguloAnteriorSex(180)
                camposPuntoCable.SetAnguloPosteriorSex(0)
            End If
            camposPuntoCable.SetAnguloDerivacionSex(0)

            'Seteo la posición de la cereceta a la posición que le corresponde la función definida por defecto
            camposPuntoCable.SetPosCruceta(Array.IndexOf(MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES,
                                                         MConfiguracion.MOV_CRUCETAS_APOYOS_ESPECIALES(0)))
        End Sub
    End Class

End Module
