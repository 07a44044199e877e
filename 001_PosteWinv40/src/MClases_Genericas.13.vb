' Defines serializable data objects for a drawing and line-design program: an annotation text
' entity, a survey point that stores its zone and contamination level, and a family of crossing
' objects derived from the abstract CCruzMadre. Crossing objects collect temporary boundary points
' through InsertarNodoEnBorde1/2 and then hold references to drawing entities and profile data;
' VaciaEstructurasTemporales discards only the temporary point lists. Cloning follows one pattern:
' Clonar creates an empty instance through a parameterless constructor that skips the
' parameterized one, then a chain of ClonarPropiedadesBase calls copies base fields before
' subclass fields. In that chain, point lists are copied point by point, while drawing entities,
' profile polylines and circle lists are shared by reference. A survey point's zone is stored as
' an index whose meaning depends on General.EsModoNL().
Option Compare Text

Partial Public Module MClases_Genericas

    <Serializable()>
    Partial Public Class CMTexto
        Inherits CEntidadBase

        Private texto As String
        ''' <summary>
        ''' Stays Nothing until SetPosicion or ModificaPosicion(CPunto) assigns it, and VaciaEntidad
        ''' resets it to Nothing; ModificaPosicion(x, y, z), Clonar and
        ''' AdaptaACoordenadasRealesPlanta all dereference it, so they expect a position to be set.
        ''' </summary>
        Private posicion As CPunto = Nothing

        Private anguloRotacion As Double
        Private anchoRectangulo As Double
        Private alineacion As Integer
        Private incrementoAltura As Double

        ''' <summary>
        ''' Rotation angle and rectangle width start at 0; alignment and height increment are not
        ''' assigned here and keep the numeric default of 0. ByRef on texto has no effect beyond the
        ''' assignment, because the parameter is only read.
        ''' </summary>
        Public Sub New(ByVal tipo As String, ByRef texto As String)
            Me.tipo = tipo
            Me.texto = texto

            anguloRotacion = 0
            anchoRectangulo = 0
        End Sub

        Public Function GetIncrementoAltura() As Double
            Return incrementoAltura
        End Function

        Public Sub SetIncrementoAltura(ByVal incrementoSize As Double)
            incrementoAltura = incrementoSize
        End Sub

        Public Function GetAlineacion() As Integer
            Return alineacion
        End Function

        Public Sub SetAlineacion(ByVal alineacion As Integer)
            Me.alineacion = alineacion
        End Sub

        Public Function GetTexto() As String
            Return texto
        End Function

        Public Function GetPosicion() As CPunto
            Return posicion
        End Function

        ''' <summary>
        ''' Stores the caller's CPunto reference rather than a copy, so later edits to that point
        ''' through either holder are seen by both.
        ''' </summary>
        Public Sub SetPosicion(ByRef puntoInserccion As CPunto)
            posicion = puntoInserccion
        End Sub

        Public Sub SetTexto(ByVal texto As String)
            Me.texto = texto
        End Sub

        ''' <summary>
        ''' Edits the current CPunto in place instead of replacing it, so any other object holding
        ''' the same point reference sees the new coordinates too.
        ''' </summary>
        Public Sub ModificaPosicion(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            posicion.SetX(x)
            posicion.SetY(y)
            posicion.SetZ(z)
        End Sub

        ''' <summary>
        ''' Unlike the coordinate overload, this replaces the stored reference; the previously held
        ''' point is left untouched.
        ''' </summary>
        Public Sub ModificaPosicion(ByRef posicion As CPunto)
            Me.posicion = posicion
        End Sub

        Public Function GetAnchoRectangulo() As Double
            Return anchoRectangulo
        End Function

        Public Sub SetAnchoRectangulo(ByVal anchoRectangulo As Double)
            Me.anchoRectangulo = anchoRectangulo
        End Sub

        Public Function GetAnguloRotacion() As Double
            Return anguloRotacion
        End Function

        Public Sub SetAnguloRotacion(ByVal anguloRotacion As Double)
            Me.anguloRotacion = anguloRotacion
        End Sub

        ''' <summary>
        ''' Marks the entity as empty by setting both identifiers to -1 and releasing the position;
        ''' the text, angle, width, alignment and height increment are kept.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            Me.SetID(-1)
            Me.SetIDHATCH(-1)
            Me.posicion = Nothing
        End Sub

        ''' <summary>
        ''' Base properties are copied through their getters and setters, and the position is
        ''' cloned, so moving the clone's point does not move the original. This relies on posicion
        ''' being set.
        ''' </summary>
        Public Overrides Function Clonar() As Object
            Dim clon As New CMTexto(tipo, texto)
            clon.SetColor(GetColor())
            clon.SetTipoLinea(GetTipoLinea())
            clon.SetID(GetID())
            clon.SetIDHATCH(GetIDHATCH())
            clon.SetGrosorLinea(GetGrosorLinea())
            clon.posicion = posicion.Clonar()
            clon.anguloRotacion = anguloRotacion
            clon.anchoRectangulo = anchoRectangulo
            clon.alineacion = alineacion
            clon.incrementoAltura = incrementoAltura
            Return clon
        End Function

        ''' <summary>
        ''' Shifts the insertion point so the first point becomes the origin, then scales by
        ''' XEscalaCAD / 1000; only X and Y change. Example: x = 1500, xPrimerPunto = 500 and
        ''' XEscalaCAD = 2000 give (1500 - 500) * 2 = 2000.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal YPrimerPunto As Double)
            posicion.SetX((posicion.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            posicion.SetY((posicion.GetY - YPrimerPunto) * (XEscalaCAD / 1000))
        End Sub
    End Class

    ''' <summary>
    ''' Survey point that holds its coordinates, an angular deviation in sexagesimal degrees, a
    ''' contamination level and a zone index that is resolved to text in GetTextZona.
    ''' </summary>
    <Serializable()>
    Public Class CPuntoTopografico
        Private denominacion As String
        Private nivelContaminacion As String
        ''' <summary>
        ''' Zone index. Outside NL mode it indexes ZONAS_COTA; in NL mode it indexes the zone list
        ''' from General.GetParametrosDeCalculo(). A value of -1 means the zone text was not found
        ''' by Array.IndexOf.
        ''' </summary>
        Private zona2 As Integer
        Private anguloSexagDesvio As Double
        Private coordenadas As CPunto = Nothing

        ''' <summary>
        ''' Copies the coordinates into a new CPunto so the clone owns its point. The constructor
        ''' then computes an automatic zone and a default contamination level, and the next lines
        ''' overwrite both so that values set by hand are kept.
        ''' </summary>
        Public Function Clonar() As CPuntoTopografico
            Dim denominacion As String = Me.denominacion
            Dim coordenadas As New CPunto(Me.coordenadas.GetX, Me.coordenadas.GetY, Me.coordenadas.GetZ)
            Dim clon As New CPuntoTopografico(denominacion, coordenadas)
            clon.zona2 = Me.zona2
            clon.nivelContaminacion = Me.nivelContaminacion
            clon.anguloSexagDesvio = Me.anguloSexagDesvio
            Return clon
        End Function

        'Si no se especifica zona se asume la automática
        Public Sub New(ByVal denominacion As String, ByRef coordenadas As CPunto)
            Me.denominacion = denominacion
            Me.coordenadas = coordenadas
            If General.EsModoNL() Then
                zona2 = 0
            Else
                ' The zone text calculated from the elevation is turned back into a position in
                ' ZONAS_COTA; Array.IndexOf returns -1 when the text is not in the array.
                zona2 = Array.IndexOf(ZONAS_COTA, CalcularTextoZonaSegunCota(coordenadas.GetZ))
            End If
            ' The default contamination level is the entry at index 1 of
            ' NIVELCONTAMINACION_PUNTO_TOPOGRAFICO.
            nivelContaminacion = NIVELCONTAMINACION_PUNTO_TOPOGRAFICO(1)
            anguloSexagDesvio = 0
        End Sub

        Public Sub New(ByVal denominacion As String, ByRef coordenadas As CPunto, ByVal anguloSexagDesvio As Double)
            Me.New(denominacion, coordenadas)
            Me.anguloSexagDesvio = anguloSexagDesvio
        End Sub

        ''' <summary>
        ''' Takes the zone as text and converts it to an index with the table for the active mode:
        ''' GetPosicionZonaNL in NL mode, ZONAS_COTA otherwise. Here the zone is not derived from
        ''' the elevation.
        ''' </summary>
        Public Sub New(ByVal denominacion As String, ByRef coordenadas As CPunto, ByVal anguloSexDesvio As Double, ByVal zona As String, ByVal nivelContaminacion As String)
            Me.denominacion = denominacion
            Me.coordenadas = coordenadas
            If General.EsModoNL() Then
                'Se pasa el valor de la constante de zona, para almacenarlo en el objeto
                Me.zona2 = General.GetParametrosDeCalculo().GetPosicionZonaNL(zona)
            Else
                Me.zona2 = Array.IndexOf(ZONAS_COTA, zona)
            End If
            anguloSexagDesvio = anguloSexDesvio
            Me.nivelContaminacion = nivelContaminacion
        End Sub

        ''' <summary>
        ''' Same automatic zone selection as the two-argument constructor, but the caller supplies
        ''' the contamination level instead of the default.
        ''' </summary>
        Public Sub New(ByVal denominacion As String, ByRef coordenadas As CPunto, ByVal anguloSexDesvio As Double, ByVal nivelContaminacion As String)
            Me.denominacion = denominacion
            Me.coordenadas = coordenadas
            If General.EsModoNL() Then
                zona2 = 0
            Else
                zona2 = Array.IndexOf(ZONAS_COTA, CalcularTextoZonaSegunCota(coordenadas.GetZ))
            End If
            anguloSexagDesvio = anguloSexDesvio
            Me.nivelContaminacion = nivelContaminacion
        End Sub

        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub

        Public Function GetDenominacion() As String
            Return denominacion
        End Function

        ''' <summary>
        ''' Stores the index without checking its range. The caller must pass an index that is valid
        ''' for the table of the current mode, because GetTextZona uses it directly.
        ''' </summary>
        Public Sub SetIndexZona(ByVal zona As Integer)
            zona2 = zona
        End Sub

        ''' <summary>
        ''' In NL mode, returns an empty string for an unknown zone (-1) or an empty zone list;
        ''' otherwise it looks up the denomination at the stored index. Outside NL mode it reads
        ''' ZONAS_COTA at the stored index directly.
        ''' </summary>
        Public Function GetTextZona() As String
            If General.EsModoNL() Then
                If zona2 = -1 OrElse General.GetParametrosDeCalculo().GetZonasNL.Count <= 0 Then
                    Return ""
                Else
                    Return General.GetParametrosDeCalculo().GetZonasNL.Item(zona2).getDenominacion
                End If
            Else
                Return ZONAS_COTA(zona2)
            End If

        End Function

        ''' <summary>
        ''' The integer index is returned through the String return type, so index 2 comes back as
        ''' "2".
        ''' </summary>
        Public Function GetIndexZona() As String
            Return zona2
        End Function

        Public Sub SetNivelContaminacion(ByVal nivelContaminacion As String)
            Me.nivelContaminacion = nivelContaminacion
        End Sub

        Public Function GetNivelContaminacion() As String
            Return nivelContaminacion
        End Function

        ''' <summary>
        ''' Replaces the point reference only; the zone index is not recalculated from the new
        ''' elevation.
        ''' </summary>
        Public Sub SetCoordenadas(ByRef coordenadas As CPunto)
            Me.coordenadas = coordenadas
        End Sub

        Public Function GetCoordenadas() As CPunto
            Return coordenadas
        End Function

        ''' <summary>
        ''' Changes smaller than 0.001 degrees are ignored. Example: if the stored value is 10.0,
        ''' setting 10.0005 leaves it at 10.0, while setting 10.002 stores 10.002.
        ''' </summary>
        Public Sub SetAnguloSexagDesvio(ByVal anguloSexagDesvio As Double)
            If Math.Abs(Me.anguloSexagDesvio - anguloSexagDesvio) > 0.001 Then
                Me.anguloSexagDesvio = anguloSexagDesvio
            End If
        End Sub

        Public Function GetAnguloSexagDesvio() As Double
            Return anguloSexagDesvio
        End Function
    End Class

#Region "Clases Virtuales"

    ''' <summary>
    ''' Abstract base of every crossing. It holds identification, the distance along the span,
    ''' minimum clearances, the crossing mode, the line angle, temporary boundary points and
    ''' references to the drawing entities that represent the crossing.
    ''' </summary>
    <Serializable()>
    Public MustInherit Class CCruzMadre
        'Atributos
        Private tipoCruzamiento As Integer
        Private denominacion As String
        Private distanciaPuntoOrigen As Double
        Private distMinHor As Double
        Private distMinVert As Double
        Private modo As Integer    'Puede valer 0->Cruce lado 1, 1-> Cruce lado 2, 2->Manual
        Private ID As Integer
        Private anguloLinea As Double
        ''' <summary>
        ''' Temporary first-boundary points, filled node by node through InsertarNodoEnBorde1 and
        ''' emptied by each subclass's VaciaEstructurasTemporales. It is Protected so subclasses can
        ''' clear it directly.
        ''' </summary>
        Protected border1Tmp As New List(Of CPunto)

        ''' <summary>
        ''' Drawing entity for the first boundary. Clones share this reference rather than copying
        ''' the entity.
        ''' </summary>
        Private entidadBorder1 As CEntidadBase
        Private entidadPolilineaPerfil As CPolilinea = Nothing
        Private denominacionGUI As CMTexto = Nothing

        ''' <summary>
        ''' Subclasses accept an optional target object: when it is Nothing they create their own
        ''' empty instance, otherwise they fill the object they are given and return it.
        ''' </summary>
        Public MustOverride Function Clonar(Optional ByVal clon As Object = Nothing) As Object
        Public MustOverride Sub VaciaEstructurasTemporales()

        'Constructores
        Public Sub New(ByVal idCruce As Integer, ByVal tipoCruzamiento As Integer, ByVal denominacion As String, ByVal distanciaPuntoOrigen As Double)
            ID = idCruce
            Me.tipoCruzamiento = tipoCruzamiento
            Me.denominacion = denominacion
            Me.distanciaPuntoOrigen = distanciaPuntoOrigen
            entidadBorder1 = Nothing
            distMinHor = 0
            distMinVert = 0
            anguloLinea = 90
            modo = 0
            entidadPolilineaPerfil = Nothing
        End Sub

        ''' <summary>
        ''' Leaves every field at its type default for clones to fill in. border1Tmp still gets a
        ''' new empty list, because VB runs field initializers in this constructor too.
        ''' </summary>
        Protected Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub

        Public Function GetTipoCruzamiento() As Integer
            Return tipoCruzamiento
        End Function

        Public Sub SetTipoCruzamiento(ByVal tipoCruzamiento As Integer)
            Me.tipoCruzamiento = tipoCruzamiento
        End Sub

        Public Function GetDenominacion() As String
            Return denominacion
        End Function

        Public Sub SetDenominacion(ByVal denominacion As String)
            Me.denominacion = denominacion
        End Sub

        Public Function GetDenominacionGUI() As CMTexto
            Return denominacionGUI
        End Function

        Public Sub SetDenominacionGUI(ByVal denominacionGUI As CMTexto)
            Me.denominacionGUI = denominacionGUI
        End Sub

        Public Function GetModo() As Integer
            Return modo
        End Function

        Public Sub SetModo(ByVal modo As Integer)
            Me.modo = modo
        End Sub

        Public Function GetDistanciaPuntoOrigen() As Double
            Return distanciaPuntoOrigen
        End Function

        ''' <summary>
        ''' La distancia medida desde el punto origen a lo largo del trazado del vano.
        ''' </summary>
        Public Sub SetDistanciaPuntoOrigen(ByVal distanciaPuntoOrigen As Double)
            Me.distanciaPuntoOrigen = distanciaPuntoOrigen
        End Sub

        Public Function GetDistMinHor() As Double
            Return distMinHor
        End Function

        ''' <summary>
        ''' Distancia mínima horizontal entre el cruce y el trazado del vano.
        ''' </summary>
        Public Sub SetDistMinHor(ByVal distMinHor As Double)
            Me.distMinHor = distMinHor
        End Sub

        Public Function GetDistMinVert() As Double
            Return distMinVert
        End Function

        ''' <summary>
        ''' Distancia mínima vertical entre el cruce y el trazado del vano.
        ''' </summary>
        Public Sub SetDistMinVert(ByVal distMinVert As Double)
            Me.distMinVert = distMinVert
        End Sub

        ''' <summary>
        ''' Añade un nodo a la lista de coordenadas que forman el cruzamiento, la entidadBorder1 y el entidadBorder2.
        ''' </summary>
        Public Sub InsertarNodoEnBorde1(ByRef punto1 As CPunto)
            ' Appends the caller's point reference, not a copy. The order of calls is the order of
            ' the nodes in the list.
            border1Tmp.Add(punto1)
        End Sub

        ''' <summary>
        ''' Returns the live list, so changes made by the caller act directly on this crossing's
        ''' temporary points.
        ''' </summary>
        Public Function GetBorder1Tmp() As List(Of CPunto)
            Return border1Tmp
        End Function

        Public Sub SetEntidadBorder1(ByVal entidadBorder1 As CEntidadBase)
            Me.entidadBorder1 = entidadBorder1
        End Sub

        Public Function GetEntidadBorder1() As CEntidadBase
            Return entidadBorder1
        End Function

        ''' <summary>
        ''' Identificador del cruce.
        ''' </summary>
        Public Function GetID() As Integer
            Return ID
        End Function

        Public Function GetAnguloLinea() As Double
            Return anguloLinea
        End Function

        Public Sub SetAnguloLinea(ByVal anguloLinea As Double)
            Me.anguloLinea = anguloLinea
        End Sub

        Public Function GetEntidadPolilineaPerfil() As CPolilinea
            Return entidadPolilineaPerfil
        End Function

        ''' <summary>
        ''' Le asocia el objeto CPolilinea que contiene la informacion del perfil que se crea en el PaginaView.
        ''' </summary>
        Public Sub SetEntidadPolilineaPerfil(ByRef polilineaPerfil As CPolilinea)
            Me.entidadPolilineaPerfil = polilineaPerfil
        End Sub

        ''' <summary>
        ''' Copies every base field into the target. The profile polyline, GUI text and boundary
        ''' entity are shared references, while border1Tmp gets new CPunto objects. Points are
        ''' appended to whatever the target list already holds, which is empty for instances made by
        ''' the parameterless constructors.
        ''' </summary>
        Protected Function ClonarPropiedadesBase(ByRef clon As CCruzMadre) As CCruzMadre
            With clon
                .ID = ID
                .modo = modo
                .tipoCruzamiento = Me.tipoCruzamiento
                .denominacion = Me.denominacion
                .distanciaPuntoOrigen = Me.distanciaPuntoOrigen
                .distMinHor = Me.distMinHor
                .distMinVert = Me.distMinVert

                .anguloLinea = Me.anguloLinea
                .entidadPolilineaPerfil = Me.entidadPolilineaPerfil
                .denominacionGUI = Me.denominacionGUI
                .entidadBorder1 = Me.entidadBorder1
                For Each coordenada As CPunto In Me.border1Tmp
                    .border1Tmp.Add(New CPunto(coordenada.GetX, coordenada.GetY, coordenada.GetZ))
                Next
            End With
            Return clon
        End Function
    End Class
#End Region

    ''' <summary>
    ''' Crossing with an existing power line. It adds clearance, height and earth-wire data, plus
    ''' the circle entities drawn for the span profile.
    ''' </summary>
    <Serializable()>
    Public Class CLineaElectrica
        Inherits CCruzMadre
#Region "Atributos"
        Private maxSeparacionCondEjeApoyo As Double
        Private alturaMaximaParaTempMinima As Double
        Private alturaMinimaParaTempMaxima As Double
        Private tipoCableMasAltoLineaExistente As Byte
        Private numeroCableTierra As Integer
        Private separacionEjeCableTierra As Double
        'Para almacenar las entidades circulos que forman el perfil del vano y sus cruzamientos 
        Private listadoEntidadesCirculosPerfil As List(Of CCirculo) = New List(Of CCirculo)
        Private distAnchuraPerfilConductor As Double 'La anchura del perfil definida por la distancia minima horizontal
        Private distAnchuraPerfilCableTierra As Double
        Private distMinVertHiloTierra As Double
#End Region

#Region "Construcción/Destrucción del objeto"

        Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)

            maxSeparacionCondEjeApoyo = 0
            alturaMaximaParaTempMinima = 0
            alturaMinimaParaTempMaxima = 0
            tipoCableMasAltoLineaExistente = 0
            ' The default earth-wire count is the first value of NUMERO_CABLES_TIERRA.
            numeroCableTierra = NUMERO_CABLES_TIERRA.First
            separacionEjeCableTierra = 0
            distAnchuraPerfilConductor = 0
            distAnchuraPerfilCableTierra = 0
            distMinVertHiloTierra = 0
        End Sub

        Private Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub

#End Region

#Region "Getters y Setters"

        Public Sub SetSeparacionEjeCableTierra(ByVal separacionEjeCableTierra As Double)
            Me.separacionEjeCableTierra = separacionEjeCableTierra
        End Sub

        Public Function GetSeparacionEjeCableTierra() As Double
            Return Me.separacionEjeCableTierra
        End Function

        Public Function GetListadoEntidadesCirculosPerfil() As List(Of CCirculo)
            Return listadoEntidadesCirculosPerfil
        End Function

        Public Sub InsertarEntidadCirculoPerfil(ByRef circulo As CCirculo)
            listadoEntidadesCirculosPerfil.Add(circulo)
        End Sub

        ''' <summary>
        ''' Empties each circle with VaciaEntidad before removing it. Clones list the same circle
        ''' objects, so this also empties the circles those clones still hold.
        ''' </summary>
        Public Sub VaciarListadoEntidadesCirculoPerfil()
            For Each circulo As CCirculo In listadoEntidadesCirculosPerfil
                circulo.VaciaEntidad()
            Next
            listadoEntidadesCirculosPerfil.Clear()
        End Sub

        Public Sub SetDistAnchuraPerfilConductor(ByVal distAnchuraPerfilConductor As Double)
            Me.distAnchuraPerfilConductor = distAnchuraPerfilConductor
        End Sub

        Public Function GetDistAnchuraPerfilConductor() As Double
            Return distAnchuraPerfilConductor
        End Function

        Public Sub SetDistAnchuraPerfilCableTierra(ByVal distAnchuraPerfilCableTierra As Double)
            Me.distAnchuraPerfilCableTierra = distAnchuraPerfilCableTierra
        End Sub

        Public Function GetDistAnchuraPerfilCableTierra() As Double
            Return distAnchuraPerfilCableTierra
        End Function

        ''' <summary>
        ''' The Double argument is stored in an Integer field, so VB rounds it to the nearest
        ''' integer with ties to even. For example, 2.5 is stored as 2 and 3.5 as 4.
        ''' </summary>
        Public Sub SetNumeroCableTierra(ByVal numeroCableTierra As Double)
            Me.numeroCableTierra = numeroCableTierra
        End Sub

        Public Function GetNumeroCableTierra() As Double
            Return numeroCableTierra
        End Function

        Public Sub SetTipoCableMasAltoLineExistente(ByVal tipoCableMasAltoLineaExistente As Byte)
            Me.tipoCableMasAltoLineaExistente = tipoCableMasAltoLineaExistente
        End Sub

        Public Function GetTipoCableMasAltoLineaExistente() As Byte
            Return Me.tipoCableMasAltoLineaExistente
        End Function

        Public Sub SetAlturaMinima(ByVal alturaMinimaParaTempMaxima As Double)
            Me.alturaMinimaParaTempMaxima = alturaMinimaParaTempMaxima
        End Sub

        Public Function GetAlturaMinima() As Double
            Return Me.alturaMinimaParaTempMaxima
        End Function

        Public Sub SetAlturaMaxima(ByVal alturaMaximaParaTempMinima As Double)
            Me.alturaMaximaParaTempMinima = alturaMaximaParaTempMinima
        End Sub

        Public Function GetAlturaMaxima() As Double
            Return Me.alturaMaximaParaTempMinima
        End Function

        Public Sub SetMaxSeparacionCondEjeApoyo(ByVal maxSeparacionCondEjeApoyo As Double)
            Me.maxSeparacionCondEjeApoyo = maxSeparacionCondEjeApoyo
        End Sub

        Public Function GetMaxSeparacionCondEjeApoyo() As Double
            Return Me.maxSeparacionCondEjeApoyo
        End Function

        Public Sub SetDistMinVertHiloTierra(ByVal distMinVertHiloTierra As Double)
            Me.distMinVertHiloTierra = distMinVertHiloTierra
        End Sub

        Public Function GetDistMinVertHiloTierra() As Double
            Return Me.distMinVertHiloTierra
        End Function

#End Region
        ''' <summary>
        ''' Fills the base fields first through ClonarPropiedadesBase, then copies each power-line
        ''' field. A target passed in must be a CLineaElectrica, or the CType casts fail.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CLineaElectrica
            End If
            MyBase.ClonarPropiedadesBase(clon)
            CType(clon, CLineaElectrica).maxSeparacionCondEjeApoyo = Me.maxSeparacionCondEjeApoyo
            CType(clon, CLineaElectrica).alturaMaximaParaTempMinima = Me.alturaMaximaParaTempMinima
            CType(clon, CLineaElectrica).alturaMinimaParaTempMaxima = Me.alturaMinimaParaTempMaxima
            CType(clon, CLineaElectrica).tipoCableMasAltoLineaExistente = Me.tipoCableMasAltoLineaExistente
            CType(clon, CLineaElectrica).numeroCableTierra = Me.numeroCableTierra
            CType(clon, CLineaElectrica).separacionEjeCableTierra = Me.separacionEjeCableTierra
            CType(clon, CLineaElectrica).distMinVertHiloTierra = Me.distMinVertHiloTierra
            CType(clon, CLineaElectrica).distAnchuraPerfilConductor = Me.distAnchuraPerfilConductor
            CType(clon, CLineaElectrica).distAnchuraPerfilCableTierra = Me.distAnchuraPerfilCableTierra
            ' Only the references are copied: the clone gets its own list, but the circles in it
            ' are the original's objects.
            For Each circulo As CCirculo In Me.listadoEntidadesCirculosPerfil
                CType(clon, CLineaElectrica).listadoEntidadesCirculosPerfil.Add(circulo)
            Next
            Return clon
        End Function

        ''' <summary>
        ''' Clears only the temporary boundary points; the profile circles and assigned entities are
        ''' kept.
        ''' </summary>
        Public Overrides Sub VaciaEstructurasTemporales()
            Me.border1Tmp.Clear()
        End Sub

    End Class

    ''' <summary>
    ''' Clase para identificar a los cruzamientos con Carreteras y Ferrocarriles
    ''' </summary>
    <Serializable()>
    Public Class CCarretera
        Inherits CCruzMadre
        Private anchuraCruzEnTrazado As Double
        Private anchuraCruz As Double
        ''' <summary>
        ''' Second temporary boundary of the crossing, filled by InsertarNodoEnBorde2 and cleared
        ''' together with border1Tmp in VaciaEstructurasTemporales.
        ''' </summary>
        Private border2Tmp As New List(Of CPunto)
        Private entidadBorder2 As CEntidadBase
        Private chequeoAnchura As Boolean

        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
            Me.anchuraCruzEnTrazado = 0
            Me.anchuraCruz = 0
            chequeoAnchura = False
            entidadBorder2 = Nothing
        End Sub

        ''' <summary>
        ''' The field initializer still creates an empty border2Tmp; the other fields keep their
        ''' defaults (False and Nothing) until ClonarPropiedadesBase overwrites them.
        ''' </summary>
        Protected Sub New()
            'El constructor por defecto no llama al constructor con parametros, 
            'hay que acordarse de inicializar aquí los parámetros que lo precise

        End Sub

        ''' <summary>
        ''' Añade un nodo a la lista de coordenadas que forman el cruzamiento.
        ''' </summary>
        Public Sub InsertarNodoEnBorde2(ByRef punto2 As CPunto)
            ' Stores the reference rather than a copy, and keeps the insertion order, just as
            ' InsertarNodoEnBorde1 does for the first boundary.
            border2Tmp.Add(punto2)
        End Sub

        Public Function GetChequeoAnchura() As Boolean
            Return chequeoAnchura
        End Function

        Public Sub SetChequeoAnchura(ByVal chequeoAnchura As Boolean)
            Me.chequeoAnchura = chequeoAnchura
        End Sub

        Public Function GetEntidadBorder2() As CEntidadBase
            Return entidadBorder2
        End Function

        Public Sub SetEntidadBorder2(ByVal entidadBorder2 As CEntidadBase)
            Me.entidadBorder2 = entidadBorder2
        End Sub

        Public Function GetBorder2Tmp() As List(Of CPunto)
            Return border2Tmp
        End Function

        Public Function GetAnchuraCruzEntrazado() As Double
            Return anchuraCruzEnTrazado
        End Function

        Public Sub SetAnchuraCruzEnTrazado(ByVal anchuraCruzEnTrazado As Double)
            Me.anchuraCruzEnTrazado = anchuraCruzEnTrazado
        End Sub

        Public Function GetAnchuraCruz() As Double
            Return Me.anchuraCruz
        End Function

        Public Sub SetAnchuraCruz(ByVal anchuraCruz As Double)
            Me.anchuraCruz = anchuraCruz
        End Sub

        ''' <summary>
        ''' Clears both temporary boundary lists; the width values and boundary entities stay.
        ''' </summary>
        Public Overrides Sub VaciaEstructurasTemporales()
            Me.border1Tmp.Clear()
            Me.border2Tmp.Clear()
        End Sub

        ''' <summary>
        ''' This overload takes a CCarretera, so calls with a CCarretera-typed argument run it. It
        ''' first runs the CCruzMadre copy and then adds the width fields, the shared
        ''' second-boundary entity and new copies of the border2Tmp points.
        ''' </summary>
        Protected Function ClonarPropiedadesBase(ByRef clon As CCarretera)
            MyBase.ClonarPropiedadesBase(clon)
            clon.anchuraCruzEnTrazado = Me.anchuraCruzEnTrazado
            clon.anchuraCruz = Me.anchuraCruz
            clon.chequeoAnchura = Me.chequeoAnchura
            clon.entidadBorder2 = Me.entidadBorder2
            Dim coordenada As CPunto
            For Each coordenada In Me.border2Tmp
                clon.border2Tmp.Add(New CPunto(coordenada.GetX, coordenada.GetY, coordenada.GetZ))
            Next
            Return clon
        End Function

        ''' <summary>
        ''' A target passed in must be a CCarretera or a subclass, because it is cast before
        ''' copying.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CCarretera
            End If
            Return ClonarPropiedadesBase(CType(clon, CCarretera))
        End Function

    End Class

    ''' <summary>
    ''' Crossing with a telecommunication line: minimum and maximum heights plus the profile circle
    ''' entities.
    ''' </summary>
    <Serializable()>
    Public Class CLineaTelecomunicacion
        Inherits CCruzMadre

#Region "Atributos"
        Private alturaMaxima As Double
        Private alturaMinima As Double
        Private listadoEntidadesCirculosPerfil As New List(Of CCirculo)
#End Region

#Region "Constructores/Destructores"
        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
            Me.alturaMaxima = 0
            Me.alturaMinima = 0
        End Sub

        Protected Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub
#End Region

#Region "Métodos"

        Public Function GetAlturaMaxima() As Double
            Return alturaMaxima
        End Function

        Public Sub SetAlturaMaxima(ByVal alturaMaxima As Double)
            Me.alturaMaxima = alturaMaxima
        End Sub

        Public Function GetAlturaMinima() As Double
            Return alturaMinima
        End Function

        Public Sub SetAlturaMinima(ByVal alturaMinima As Double)
            Me.alturaMinima = alturaMinima
        End Sub

        Public Function GetListadoEntidadesCirculosPerfil() As List(Of CCirculo)
            Return listadoEntidadesCirculosPerfil
        End Function

        Public Sub InsertarEntidadCirculoPerfil(ByRef circulo As CCirculo)
            listadoEntidadesCirculosPerfil.Add(circulo)
        End Sub

        Public Sub VaciarListadoEntidadesCirculoPerfil()
            For Each circulo As CCirculo In listadoEntidadesCirculosPerfil
                circulo.VaciaEntidad()
            Next
            listadoEntidadesCirculosPerfil.Clear()
        End Sub

        ''' <summary>
        ''' Runs the CCruzMadre copy first, then the heights. The target's circle list is cleared
        ''' before the original's circles are added, so the clone ends up holding exactly the same
        ''' circle objects.
        ''' </summary>
        Protected Function ClonarPropiedadesBase(ByRef clon As CLineaTelecomunicacion)
            MyBase.ClonarPropiedadesBase(clon)
            clon.alturaMaxima = Me.alturaMaxima
            clon.alturaMinima = Me.alturaMinima

            clon.listadoEntidadesCirculosPerfil.Clear()
            For Each entidadCirculoDeTelecom As CCirculo In Me.listadoEntidadesCirculosPerfil
                clon.listadoEntidadesCirculosPerfil.Add(entidadCirculoDeTelecom)
            Next
            Return clon
        End Function

        ''' <summary>
        ''' Creates the empty instance when none is given, then copies all fields through
        ''' ClonarPropiedadesBase; the two height assignments that follow set the same values again.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CLineaTelecomunicacion
            End If
            Me.ClonarPropiedadesBase(CType(clon, CLineaTelecomunicacion))
            CType(clon, CLineaTelecomunicacion).alturaMaxima = Me.alturaMaxima
            CType(clon, CLineaTelecomunicacion).alturaMinima = Me.alturaMinima
            Return clon
        End Function

        Public Overrides Sub VaciaEstructurasTemporales()
            Me.border1Tmp.Clear()
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Cableway crossing that reuses the telecommunication-line data and behaviour without adding
    ''' fields.
    ''' </summary>
    <Serializable()>
    Public Class CTeleferico
        Inherits CLineaTelecomunicacion

        Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
        End Sub

        Private Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub

        ''' <summary>
        ''' Creates a CTeleferico so the clone keeps this type, then fills it through the
        ''' CLineaTelecomunicacion copy overload, which covers the base fields, the heights and the
        ''' shared circles.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CTeleferico
            End If
            ClonarPropiedadesBase(CType(clon, CLineaTelecomunicacion))
            Return clon
        End Function

        Public Overrides Sub VaciaEstructurasTemporales()
            MyBase.VaciaEstructurasTemporales()
        End Sub

    End Class

    ''' <summary>
    ''' River crossing that reuses the two-boundary data of CCarretera without adding fields.
    ''' </summary>
    <Serializable()>
    Public Class CRio
        Inherits CCarretera
#Region "Constructores/Destructores"
        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)
        End Sub

        Private Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub


#End Region

#Region "Métodos"


        Public Overrides Sub VaciaEstructurasTemporales()
            MyBase.VaciaEstructurasTemporales()
        End Sub

        ''' <summary>
        ''' Creates a CRio so the clone keeps this type, then fills it through the CCarretera copy
        ''' overload and returns that result.
        ''' </summary>
        Public Overrides Function Clonar(Optional ByVal clon As Object = Nothing) As Object
            If clon Is Nothing Then
                clon = New CRio
            End If
            Return ClonarPropiedadesBase(CType(clon, CCarretera))
        End Function

#End Region

    End Class

    <Serializable()>
    Partial Public Class CCanada
        Inherits CCarretera
#Region "Constructores/Destructores"

        ''' <summary>
        ''' Only forwards to the CCarretera constructor, which sets the width fields to zero and
        ''' leaves the boundary entities empty.
        ''' </summary>
        Public Sub New(id As Integer, tipoCruzamiento As Integer, denominacion As String, distanciaPuntoOrigen As Double)
            MyBase.New(id, tipoCruzamiento, denominacion, distanciaPuntoOrigen)

        End Sub

        ''' <summary>
        ''' Private and empty, so only code inside CCanada can create an instance without the
        ''' parameterized constructor.
        ''' </summary>
        Private Sub New()
            'A proposito para la clonacion profunda, no llama al constructor
        End Sub
#End Region
    End Class


End Module
