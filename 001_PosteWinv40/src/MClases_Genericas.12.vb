' Geometry model for CAD drawing entities. CPunto is a mutable 3D coordinate, and CEntidadBase
' gives every entity a type string, color, line type, line width, ID and hatch ID. CPuntoGUI,
' CElipse, CPolilinea, CLinea, CCirculo, CArco and CTexto keep CPunto references for their
' geometry and each overrides VaciaEntidad, Clonar and AdaptaACoordenadasRealesPlanta. Setters
' store the objects they receive rather than copies, so moving a point through one holder moves it
' for all. Fresh points come from CPunto.Clonar, the CPuntoGUI, CPolilinea and CLinea Clonar
' methods, and ClonarAPolilinea. AdaptaACoordenadasRealesPlanta rewrites X and Y in place using
' the module-level XEscalaCAD and leaves Z alone.
Partial Public Module MClases_Genericas
    ''' <summary>
    ''' Mutable X/Y/Z value with no validation on any setter; NaN is accepted and only detected by
    ''' TieneCoordenadasCorrectas.
    ''' </summary>
    <Serializable()> _
    Public Class CPunto
        Private x As Double
        Private y As Double
        Private z As Double

        ''' <summary>
        ''' Starts at the origin, the same state ReseteaValores returns an instance to.
        ''' </summary>
        Public Sub New()
            x = 0
            y = 0
            z = 0
        End Sub
        Public Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub

        ''' <summary>
        ''' Resets this instance in place, so any entity or list holding the same object sees the
        ''' origin afterwards.
        ''' </summary>
        Public Sub ReseteaValores()
            x = 0
            y = 0
            z = 0
        End Sub
        Public Function GetX() As Double
            Return x
        End Function
        ''' <summary>
        ''' CInt rounds to the nearest integer with ties to even, so 2.5 gives 2 and 3.5 gives 4.
        ''' Values beyond the Integer range throw OverflowException; GetYEnInteger behaves the same
        ''' way.
        ''' </summary>
        Public Function GetXEnInteger() As Integer
            Return CInt(x)
        End Function
        Public Sub SetX(ByVal value As Double)
            x = value
        End Sub
        ''' <summary>
        ''' Same effect as AsignarCoordenadas and as the three-argument constructor, applied to an
        ''' existing instance.
        ''' </summary>
        Public Sub SetXYZ(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub

        Public Function GetY() As Double
            Return y
        End Function
        Public Function GetYEnInteger() As Integer
            Return CInt(y)
        End Function
        Public Sub SetY(ByVal value As Double)
            y = value
        End Sub


        Public Function GetZ() As Double
            Return z
        End Function
        Public Sub SetZ(ByVal value As Double)
            z = value
        End Sub

        Public Sub AsignarCoordenadas(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.x = x
            Me.y = y
            Me.z = z
        End Sub
        ''' <summary>
        ''' Compares each axis after Math.Round to three decimals with ties to even. So 1.0001 and
        ''' 1.0004 match, while 1.0004 and 1.0006 do not even though they are closer than 0.001.
        ''' With no As clause the Boolean comes back boxed as Object, and a Nothing argument throws
        ''' on punto.GetX.
        ''' </summary>
        Public Function SonIguales(ByRef punto As CPunto)
            If Math.Round(x, 3) = Math.Round(punto.GetX, 3) AndAlso Math.Round(y, 3) = Math.Round(punto.GetY, 3) AndAlso Math.Round(z, 3) = Math.Round(punto.GetZ, 3) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Only NaN fails the check; positive or negative infinity on any axis still returns True.
        ''' </summary>
        Public Function TieneCoordenadasCorrectas() As Boolean
            If Double.IsNaN(x) Then
                Return False
            End If
            If Double.IsNaN(y) Then
                Return False
            End If
            If Double.IsNaN(z) Then
                Return False
            End If

            Return True
        End Function
        ''' <summary>
        ''' Copies the three values, not the reference, so later changes to punto do not reach this
        ''' instance.
        ''' </summary>
        Public Sub CopiarDe(ByRef punto As CPunto)
            Me.x = punto.GetX
            Me.y = punto.GetY
            Me.z = punto.GetZ
        End Sub

        ''' <summary>
        ''' Returns a new instance with equal coordinates; the entity Clonar methods use it or the
        ''' constructor so clones do not share points.
        ''' </summary>
        Public Function Clonar() As CPunto
            Return New CPunto(GetX, GetY, GetZ)
        End Function
    End Class


    ''' <summary>
    ''' Shared style and identity fields for every drawing entity. Each subclass assigns tipo in its
    ''' own constructor after MyBase.New has run.
    ''' </summary>
    <Serializable()> _
    Public MustInherit Class CEntidadBase

        ''' <summary>
        ''' Passed in by subclass constructors and carried into clones through GetTipo.
        ''' </summary>
        Protected tipo As String = Nothing
        ''' <summary>
        ''' Defaults are color 248, line type "Continuous", width 0, and -1 for both ID and IDHATCH.
        ''' VaciaEntidad in the subclasses resets the two IDs to that same -1.
        ''' </summary>
        Private color As Integer = 248
        Private tipoLinea As String = "Continuous"
        Private ID As Integer = -1
        Private grosorLinea As Double = 0
        Private IDHATCH As Integer = -1

        ''' <summary>
        ''' Each subclass decides what cloning, emptying and the plan transform cover; the overrides
        ''' below differ in which points they touch.
        ''' </summary>
        Public MustOverride Function Clonar() As Object
        Public MustOverride Sub VaciaEntidad()
        Public MustOverride Sub AdaptaACoordenadasRealesPlanta(ByVal XPrimerPunto As Double, YPrimerPunto As Double)

        ''' <summary>
        ''' Assigns -1 to the String field through implicit conversion, so tipo reads "-1" until a
        ''' subclass constructor overwrites it.
        ''' </summary>
        Public Sub New()
            tipo = -1
        End Sub

        ''' <summary>
        ''' The Protected Friend accessors are reachable only from subclasses and the same assembly,
        ''' while GetID and GetIDHATCH are Public.
        ''' </summary>
        Protected Friend Function GetTipo() As String
            Return tipo
        End Function

        Protected Friend Function GetGrosorLinea() As Double
            Return grosorLinea
        End Function

        Protected Friend Sub SetGrosorLinea(ByVal grosorLinea As Double)
            Me.grosorLinea = grosorLinea
        End Sub

        Public Function GetIDHATCH() As Integer
            Return IDHATCH
        End Function

        Protected Friend Sub SetIDHATCH(ByVal IDHATCH As Integer)
            Me.IDHATCH = IDHATCH
        End Sub

        Public Function GetID() As Integer
            Return ID
        End Function

        Protected Friend Sub SetID(ByVal ID As Integer)
            Me.ID = ID
        End Sub

        Protected Friend Function GetColor() As Integer
            Return color
        End Function

        Protected Friend Sub SetColor(ByVal color As Integer)
            Me.color = color
        End Sub

        Protected Friend Function GetTipoLinea() As String
            Return tipoLinea
        End Function

        Protected Friend Sub SetTipoLinea(ByVal tipoLinea As String)
            Me.tipoLinea = tipoLinea
        End Sub

    End Class

    ''' <summary>
    ''' Point entity wrapping a single CPunto reference, which is Nothing until set.
    ''' </summary>
    <Serializable()> _
    Public Class CPuntoGUI
        Inherits CEntidadBase

        Private coordenadas As CPunto = Nothing

        Public Sub New(ByVal tipo As String)
            MyBase.New()
            Me.tipo = tipo
        End Sub
        ''' <summary>
        ''' Stores the caller's CPunto object itself; ByRef does not make a copy.
        ''' </summary>
        Public Sub New(ByVal tipo As String, ByRef coordenadas As CPunto)
            MyBase.New()
            Me.tipo = tipo
            Me.coordenadas = coordenadas
        End Sub
        Public Sub SetCoordenadas(ByRef coordenadas As CPunto)
            Me.coordenadas = coordenadas
        End Sub
        Public Function GetCoordenadas() As CPunto
            Return coordenadas
        End Function
        ''' <summary>
        ''' Translation then scaling: X becomes (X − XPrimerPunto)·XEscalaCAD/1000. For example, X =
        ''' 1500, XPrimerPunto = 500 and XEscalaCAD = 2000 give 1000·2 = 2000. Z is unchanged, and
        ''' coordenadas must be set, so this throws after VaciaEntidad.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal XPrimerPunto As Double, ByVal YPrimerPunto As Double)

            coordenadas.SetX((coordenadas.GetX - XPrimerPunto) * (XEscalaCAD / 1000))
            coordenadas.SetY((coordenadas.GetY - YPrimerPunto) * (XEscalaCAD / 1000))
        End Sub
        ''' <summary>
        ''' Copies style and IDs and deep-copies the point through CPunto.Clonar; coordenadas must
        ''' not be Nothing.
        ''' </summary>
        Public Overrides Function Clonar() As Object
            Dim clon As New CPuntoGUI(GetTipo)
            clon.SetColor(GetColor)
            clon.SetTipoLinea(GetTipoLinea)
            clon.SetID(GetID)
            clon.SetIDHATCH(GetIDHATCH)
            clon.SetGrosorLinea(GetGrosorLinea)
            clon.SetCoordenadas(coordenadas.Clonar)

            Return clon
        End Function
        ''' <summary>
        ''' Clears the IDs and drops the point reference but keeps tipo and style, so the entity can
        ''' be refilled with SetCoordenadas.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            coordenadas = Nothing

        End Sub
    End Class

    ''' <summary>
    ''' Ellipse entity holding a center reference, two radii and a rotation angle, all zero or
    ''' Nothing until set.
    ''' </summary>
    <Serializable()> _
    Public Class CElipse
        Inherits CEntidadBase

        Private centro As CPunto
        Private radioHorizontal As Double
        Private radioVertical As Double
        Private anguloRotacion As Double
        Public Sub New(ByVal tipo As String)
            MyBase.new()
            Me.tipo = tipo
            centro = Nothing
            radioHorizontal = 0
            radioVertical = 0
            anguloRotacion = 0
        End Sub
        Public Function GetCentro() As CPunto
            Return centro
        End Function
        ''' <summary>
        ''' Keeps the caller's CPunto, so later edits to that object move the ellipse too.
        ''' </summary>
        Public Sub SetCentro(ByRef centro As CPunto)
            Me.centro = centro
        End Sub
        Public Function GetRadioHorizontal() As Double
            Return radioHorizontal
        End Function
        Public Sub SetRadioHorizontal(ByRef radioHorizontal As Double)
            Me.radioHorizontal = radioHorizontal
        End Sub
        Public Function GetRadioVertical() As Double
            Return radioVertical
        End Function
        Public Sub SetRadioVertical(ByRef radioVertical As Double)
            Me.radioVertical = radioVertical
        End Sub
        Public Function GetAnguloRotacion() As Double
            Return anguloRotacion
        End Function
        Public Sub SetAnguloRotacion(ByRef anguloRotacion As Double)
            Me.anguloRotacion = anguloRotacion
        End Sub
        ''' <summary>
        ''' Moves only the center; radii and rotation keep the values they were set with.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal XPrimerPunto As Double, ByVal YPrimerPunto As Double)

            centro.SetX((centro.GetX - XPrimerPunto) * (XEscalaCAD / 1000))
            centro.SetY((centro.GetY - YPrimerPunto) * (XEscalaCAD / 1000))
        End Sub

        Public Overrides Function Clonar() As Object
            Return Nothing
        End Function

        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            centro = Nothing
        End Sub

    End Class

    ''' <summary>
    ''' Polyline entity over an ordered list of CPunto references, with separate closed and filled
    ''' flags.
    ''' </summary>
    <Serializable()> _
    Public Class CPolilinea
        Inherits CEntidadBase
        ''' <summary>Colores del CAD (índices ACI).</summary>
        Public Enum EColores
            ROJO = 1
        End Enum
        Private listaPuntos As List(Of CPunto)
        Private cerrado, conRelleno As Boolean

        Public Sub New(ByVal tipo As String)
            MyBase.New()
            listaPuntos = New List(Of CPunto)
            cerrado = False
            conRelleno = False
            Me.tipo = tipo
        End Sub

        ''' <summary>
        ''' Returns the live list, so edits through it change the entity directly.
        ''' </summary>
        Public Function GetListaPuntos() As IList(Of CPunto)
            Return listaPuntos
        End Function
        ''' <summary>
        ''' Stores the given list by reference. Because the field is List(Of CPunto), the object
        ''' passed must be of that type at runtime.
        ''' </summary>
        Public Sub SetListaPuntos(ByRef listaPuntos As IList(Of CPunto))
            Me.listaPuntos = listaPuntos
        End Sub
        Public Function GetCerrado() As Boolean
            Return cerrado
        End Function
        Public Sub SetCerrado(ByVal cerrado As Boolean)
            Me.cerrado = cerrado
        End Sub
        Public Function GetConRelleno() As Boolean
            Return conRelleno
        End Function
        Public Sub SetConRelleno(ByVal conRelleno As Boolean)
            Me.conRelleno = conRelleno
        End Sub
        ''' <summary>
        ''' Appends the reference itself, so the same CPunto can end up shared with its source.
        ''' </summary>
        Public Sub InsertarPunto(ByRef punto As CPunto)
            Me.listaPuntos.Add(punto)
        End Sub
        ''' <summary>
        ''' Empties the existing list rather than replacing it, so a caller still holding it from
        ''' GetListaPuntos sees it cleared.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            listaPuntos.Clear()

        End Sub
        ''' <summary>
        ''' Fills an existing clon by copying style, IDs and both flags, then clearing its point
        ''' list and refilling it with new CPunto copies. tipo stays whatever clon was built with,
        ''' and clon is returned as Object since no As clause is given.
        ''' </summary>
        Public Overloads Function Clonar(ByRef clon As CPolilinea)

            clon.SetColor(GetColor)
            clon.SetTipoLinea(GetTipoLinea)
            clon.SetID(GetID)
            clon.SetIDHATCH(GetIDHATCH)
            clon.SetGrosorLinea(GetGrosorLinea)
            clon.cerrado = cerrado
            clon.conRelleno = conRelleno
            clon.GetListaPuntos.Clear()
            For Each punto As CPunto In listaPuntos
                clon.InsertarPunto(New CPunto(punto.GetX, punto.GetY, punto.GetZ))
            Next
            Return clon
        End Function
        ''' <summary>
        ''' The new instance takes this entity's tipo before the overload copies everything else
        ''' into it.
        ''' </summary>
        Public Overrides Function Clonar() As Object
            Return Clonar(New CPolilinea(GetTipo))
        End Function
        ''' <summary>
        ''' Shifts and scales X and Y of every vertex in place; an empty list leaves nothing to
        ''' change.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal yPrimerPunto As Double)

            For Each punto As CPunto In listaPuntos

                punto.SetX((punto.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
                punto.SetY((punto.GetY - yPrimerPunto) * (XEscalaCAD / 1000))

            Next
        End Sub
    End Class

    ''' <summary>
    ''' Two-point line that mirrors puntoInicial and puntoFinal at indexes 0 and 1 of listaPuntos,
    ''' holding the same objects.
    ''' </summary>
    <Serializable()> _
    Public Class CLinea
        Inherits CEntidadBase
        Private puntoInicial As CPunto
        Private puntoFinal As CPunto
        Private listaPuntos As List(Of CPunto)

        Public Sub New(ByVal tipo As String)
            MyBase.new()
            listaPuntos = New List(Of CPunto)
            Me.tipo = tipo
        End Sub
        Public Function GetListaPuntos() As IList(Of CPunto)
            Return listaPuntos
        End Function

        Public Function GetPuntoInicial() As CPunto
            Return puntoInicial
        End Function
        ''' <summary>
        ''' Meant to be called before SetPuntoFinal: the first call adds at index 0 and later calls
        ''' replace index 0.
        ''' </summary>
        Public Sub SetPuntoInicial(ByRef puntoInicial As CPunto)
            Me.puntoInicial = puntoInicial

            If listaPuntos.Count = 0 Then
                listaPuntos.Add(puntoInicial)
            Else
                listaPuntos(0) = puntoInicial
            End If
        End Sub
        ''' <summary>
        ''' The final point is a copy of the initial one with Y and Z each raised by altura, so
        ''' initial (1, 2, 3) and altura 10 give (1, 12, 13). puntoInicial must already be set.
        ''' </summary>
        Public Sub SetAltura(ByVal altura As Double)
            Dim valor As CPunto = puntoInicial.Clonar
            valor.SetY(valor.GetY + altura)
            valor.SetZ(valor.GetZ + altura)
            SetPuntoFinal(valor)
        End Sub
        ''' <summary>
        ''' Mutates the shared CPunto, so the list entry and any outside holder of that object move
        ''' too.
        ''' </summary>
        Public Sub ModificaPuntoInicial(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            puntoInicial.SetX(x)
            puntoInicial.SetY(y)
            puntoInicial.SetZ(z)
        End Sub
        Public Sub ModificaPuntoFinal(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            puntoFinal.SetX(x)
            puntoFinal.SetY(y)
            puntoFinal.SetZ(z)

        End Sub
        Public Function GetPuntoFinal() As CPunto
            Return puntoFinal
        End Function
        ''' <summary>
        ''' If no initial point was set yet, the final point lands at index 0. A later
        ''' SetPuntoInicial then overwrites it in the list, although the puntoFinal field still
        ''' holds it.
        ''' </summary>
        Public Sub SetPuntoFinal(ByRef puntoFinal As CPunto)
            Me.puntoFinal = puntoFinal

            If listaPuntos.Count < 2 Then
                listaPuntos.Add(puntoFinal)
            Else
                listaPuntos(1) = puntoFinal
            End If
        End Sub
        ''' <summary>
        ''' Clears both references and the list while keeping tipo and style.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            puntoInicial = Nothing
            puntoFinal = Nothing
            listaPuntos.Clear()

        End Sub
        ''' <summary>
        ''' Endpoints are deep-copied only when present, initial before final, so the clone's list
        ''' follows the same index rule as the setters.
        ''' </summary>
        Public Overrides Function Clonar() As Object
            Dim res As New CLinea(GetTipo)

            res.SetColor(GetColor)
            res.SetTipoLinea(GetTipoLinea)
            res.SetID(GetID)
            res.SetIDHATCH(GetIDHATCH)
            res.SetGrosorLinea(GetGrosorLinea)

            If Not GetPuntoInicial() Is Nothing Then
                res.SetPuntoInicial(New CPunto(Me.puntoInicial.GetX, Me.puntoInicial.GetY, Me.puntoInicial.GetZ))
            End If
            If Not GetPuntoFinal() Is Nothing Then
                res.SetPuntoFinal(New CPunto(Me.puntoFinal.GetX, Me.puntoFinal.GetY, Me.puntoFinal.GetZ))
            End If
            Return res
        End Function
        ''' <summary>
        ''' Builds an open two-vertex polyline of type "[LWPOLYLINE]" from new CPunto copies; both
        ''' endpoints must be set.
        ''' </summary>
        Public Function ClonarAPolilinea() As CPolilinea
            Dim res As New CPolilinea("[LWPOLYLINE]")
            res.SetColor(GetColor)
            res.SetTipoLinea(GetTipoLinea)
            res.SetID(GetID)
            res.SetIDHATCH(GetIDHATCH)
            res.SetGrosorLinea(GetGrosorLinea)
            res.SetCerrado(False)
            res.InsertarPunto(New CPunto(Me.puntoInicial.GetX, Me.puntoInicial.GetY, Me.puntoInicial.GetZ))
            res.InsertarPunto(New CPunto(Me.puntoFinal.GetX, Me.puntoFinal.GetY, Me.puntoFinal.GetZ))

            Return res
        End Function
        ''' <summary>
        ''' Both endpoints get the same shift and scale in X and Y, and listaPuntos holds the same
        ''' objects, so it follows along.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal YPrimerPunto As Double)

            puntoInicial.SetX((puntoInicial.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            puntoInicial.SetY((puntoInicial.GetY - YPrimerPunto) * (XEscalaCAD / 1000))
            puntoFinal.SetX((puntoFinal.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            puntoFinal.SetY((puntoFinal.GetY - YPrimerPunto) * (XEscalaCAD / 1000))
        End Sub
    End Class

    ''' <summary>
    ''' Circle entity holding a center reference, with radius 0 and no fill until set; CArco extends
    ''' it.
    ''' </summary>
    <Serializable()> _
    Public Class CCirculo
        Inherits CEntidadBase

        Private centro As CPunto = Nothing
        Private radio As Double
        Private relleno As Boolean = False
        Public Sub New(ByVal tipo As String)
            MyBase.New()
            Me.tipo = tipo
            radio = 0
        End Sub
        Public Function GetCentro() As CPunto
            Return centro
        End Function
        Public Sub SetCentro(ByRef centro As CPunto)
            Me.centro = centro
        End Sub
        Public Function GetRadio() As Double
            Return radio
        End Function
        Public Sub SetRadio(ByVal radio As Double)
            Me.radio = radio
        End Sub
        Public Function GetRelleno() As Boolean
            Return relleno
        End Function
        Public Sub SetRelleno(ByVal relleno As Boolean)
            Me.relleno = relleno
        End Sub
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            centro = Nothing
        End Sub
        Public Overrides Function Clonar() As Object
            Return Nothing
        End Function
        ''' <summary>
        ''' Moves the center only; the radius keeps the value it was set with.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal yPrimerPunto As Double)

            centro.SetX((centro.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            centro.SetY((centro.GetY - yPrimerPunto) * (XEscalaCAD / 1000))

        End Sub

    End Class

    ''' <summary>
    ''' Arc that adds start and end points to the circle's center and radius.
    ''' </summary>
    <Serializable()> _
    Public Class CArco
        Inherits CCirculo

        Private puntoInicio As CPunto
        Private puntoFinal As CPunto

        Public Sub New(ByVal tipo As String)
            MyBase.new(tipo)

        End Sub

        Public Function GetPuntoInicio() As CPunto
            Return puntoInicio
        End Function
        Public Sub SetPuntoInicial(ByRef puntoInicio As CPunto)
            Me.puntoInicio = puntoInicio
        End Sub

        Public Function GetPuntoFinal() As CPunto
            Return puntoFinal
        End Function
        Public Sub SetPuntoFinal(ByRef PuntoFinal As CPunto)
            Me.puntoFinal = PuntoFinal
        End Sub
        ''' <summary>
        ''' Clears only what CCirculo clears, so puntoInicio and puntoFinal keep their references.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            MyBase.VaciaEntidad()

        End Sub
        Public Overrides Function Clonar() As Object
            Return Nothing
        End Function
        ''' <summary>
        ''' The base call moves the center first, then both arc ends get the same shift and scale;
        ''' all three points must be set.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal yPrimerPunto As Double)
            MyBase.AdaptaACoordenadasRealesPlanta(xPrimerPunto, yPrimerPunto)
            puntoInicio.SetX((puntoInicio.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            puntoInicio.SetY((puntoInicio.GetY - yPrimerPunto) * (XEscalaCAD / 1000))
            puntoFinal.SetX((puntoFinal.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            puntoFinal.SetY((puntoFinal.GetY - yPrimerPunto) * (XEscalaCAD / 1000))

        End Sub

    End Class

    ''' <summary>
    ''' Text entity whose position starts as Nothing and whose alineacion starts at 3, with sizes
    ''' and angles at 0.
    ''' </summary>
    <Serializable()> _
    Public Class CTexto
        Inherits CEntidadBase


        Private texto As String
        Private posicion As CPunto = Nothing
        Private anguloRotacion As Double
        Private anchoTexto As Double
        Private altoTexto As Double
        Private anguloObliquo As Double
        Private alineacion As Integer

        ''' <summary>
        ''' ByRef on texto has no effect, because the constructor only reads it.
        ''' </summary>
        Public Sub New(ByVal tipo As String, ByRef texto As String)
            MyBase.new()
            Me.tipo = tipo
            Me.texto = texto
            alineacion = 3
            anguloRotacion = 0
            anchoTexto = 0
            altoTexto = 0
            anguloObliquo = 0
        End Sub

        Public Function GetTexto() As String
            Return texto
        End Function
        Public Function GetPosicion() As CPunto
            Return posicion
        End Function
        Public Sub SetPosicion(ByRef puntoInserccion As CPunto)
            posicion = puntoInserccion
        End Sub
        Public Sub SetTexto(ByVal texto As String)
            Me.texto = texto
        End Sub
        Public Function GetAnguloRotacion() As Double
            Return anguloRotacion
        End Function
        Public Sub SetAnguloRotacion(ByVal anguloRotacion As Double)
            Me.anguloRotacion = anguloRotacion
        End Sub
        Public Function GetAlineacion() As Integer
            Return alineacion
        End Function
        Public Sub SetAlineacion(ByVal alineacion As Integer)
            Me.alineacion = alineacion
        End Sub
        Public Function GetAnchoTexto() As Double
            Return anchoTexto
        End Function
        Public Sub SetAnchoTexto(ByVal anchoTexto As Double)
            Me.anchoTexto = anchoTexto
        End Sub
        ''' <summary>
        ''' Edits the CPunto passed to SetPosicion in place and needs a position to be set.
        ''' </summary>
        Public Sub ModificaPosicion(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            posicion.SetX(x)
            posicion.SetY(y)
            posicion.SetZ(z)
        End Sub
        Public Function GetAltoTexto() As Double
            Return altoTexto
        End Function
        Public Sub SetAltoTexto(ByVal altoTexto As Double)
            Me.altoTexto = altoTexto
        End Sub
        Public Function GetAnguloObliquo() As Double
            Return anguloObliquo
        End Function
        Public Sub SetAnguloObliquo(ByVal AnguloObliquo As Double)
            Me.anguloObliquo = AnguloObliquo
        End Sub
        ''' <summary>
        ''' Drops the position and IDs but keeps the text, sizes, angles and alignment.
        ''' </summary>
        Public Overrides Sub VaciaEntidad()
            SetID(-1)
            SetIDHATCH(-1)
            posicion = Nothing


        End Sub
        Public Overrides Function Clonar() As Object
            Return Nothing
        End Function
        ''' <summary>
        ''' Only the insertion point is shifted and scaled; height, width and angles keep their
        ''' values.
        ''' </summary>
        Public Overrides Sub AdaptaACoordenadasRealesPlanta(ByVal xPrimerPunto As Double, ByVal YPrimerPunto As Double)

            posicion.SetX((posicion.GetX - xPrimerPunto) * (XEscalaCAD / 1000))
            posicion.SetY((posicion.GetY - YPrimerPunto) * (XEscalaCAD / 1000))

        End Sub
    End Class

End Module
