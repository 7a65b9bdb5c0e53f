' Implements ISistemaGestionRiesgosEtapaTres by sending every call to one of nine gestor classes
' from the GestorSGR namespace, each obtained through its getInstance method. Each method fetches
' its gestor on entry and passes its arguments through unchanged and in the same order. It returns
' the gestor's result as is, so data goes from the caller to the gestor and back without being
' read or altered here. The class declares no fields, so any state shared between calls lives in
' the objects getInstance returns, and any required order of calls is enforced there. Nothing here
' catches exceptions, so failures from getInstance or a gestor reach the caller directly.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR


''' <summary>
''' The class has no fields, so separate instances behave the same. Seven members route to each of
''' GestorEscenarioArea, GestorEscenarioCategoria and GestorAreaCategoria, and eight route to
''' GestorEscenarioObjetivoEstudio.
''' </summary>
Public Class SistemaGestionRiesgosEtapaTres
    Implements ISistemaGestionRiesgosEtapaTres
    ''' <summary>
    ''' Both arguments are Integer, so the compiler cannot catch them being swapped; the escenario
    ''' id must stay first and the area id second to match the gestor call.
    ''' ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea takes the same pair and returns
    ''' the same dataset type, but it calls a different gestor method.
    ''' </summary>
    Public Function ConsultarAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAmenazasEnEscenarioAndDependencia
        ' The gestor is fetched again on every call rather than kept in a field, so this class
        ' holds nothing between calls.
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        Return fachada.ConsultarAmenazasEnEscenarioAndDependencia(idEstudioEscenario, idEstudioArea)
    End Function

    ''' <summary>
    ''' This follows the same pattern as the escenario-area query above, keyed by escenario and
    ''' categoria instead. Both ids are Integer, so the order escenario then categoria must be kept
    ''' by hand.
    ''' </summary>
    Public Function ConsultarAmenazasEnEscenarioAndCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAmenazasEnEscenarioAndCategoria
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance()
        Return fachada.ConsultarAmenazasEnEscenarioAndCategoria(idEstudioEscenario, idEstudioCategoria)
    End Function

    ''' <summary>
    ''' This completes the third pairing, area with categoria. As in the two queries above, the area
    ''' id must come first and the categoria id second, since a swap would still compile.
    ''' </summary>
    Public Function ConsultarAmenazasEnAreaAndCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAmenazasEnAreaAndCategoria
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance()
        Return fachada.ConsultarAmenazasEnAreaAndCategoria(idEstudioArea, idEstudioCategoria)
    End Function

    ''' <summary>
    ''' This is a single-id lookup. Whatever the gestor returns for an unknown id reaches the caller
    ''' unchanged, because no check is made here.
    ''' </summary>
    Public Function ConsultarEstudioEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEstudioEscenarioPorIdEstudioEscenario
        Dim fachada As GestorEstudioEscenario = GestorEstudioEscenario.getInstance()
        Return fachada.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' The first parameter is the plain escenario id and the second is the estudio-escenario id.
    ''' These are two different keys of the same type, so passing one in place of the other still
    ''' compiles.
    ''' </summary>
    Public Function ConsultarRelacionEscenarioObjetivoYNoEstudio(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivo Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarRelacionEscenarioObjetivoYNoEstudio
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance()
        Return fachada.ConsultarRelacionEscenarioObjetivoYNoEstudio(idEscenario, idEstudioEscenario)
    End Function

    ''' <summary>
    ''' This returns a DsEscenarioObjetivoEstudio, the same dataset type that the save and delete
    ''' methods below accept. A caller can therefore edit the result and pass it back.
    ''' </summary>
    Public Function ConsultarObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarObjetivosPorIdEstudioEscenario
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance()
        Return fachada.ConsultarObjetivosPorIdEstudioEscenario(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' No validation happens here; an empty dataset or Nothing goes straight to the gestor, which
    ''' decides what is stored.
    ''' </summary>
    Public Sub GuardarRelacionEscenarioObjetivoEnEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarRelacionEscenarioObjetivoEnEstudio
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance()
        fachada.GuardarRelacionEscenarioObjetivoEnEstudio(dsEscenarioObjetivoEstudio)
    End Sub

    ''' <summary>
    ''' This method deletes by passing a whole dataset, unlike EliminarEscenarioArea and its two
    ''' sibling methods further down, which take a single Integer id.
    ''' </summary>
    Public Sub EliminarObjetivosEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.EliminarObjetivosEstudio
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance()
        fachada.EliminarObjetivosEstudio(dsEscenarioObjetivoEstudio)
    End Sub

    ''' <summary>
    ''' This lookup is keyed by the escenario-objetivo-estudio id. That id is also the second
    ''' argument of ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo and the only argument of
    ''' ConsultarAmenazasPorIdEscenarioObjetivoEstudio.
    ''' </summary>
    Public Function ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEscenarioObjetivoEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance()
        Return fachada.ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)
    End Function
    ''' <summary>
    ''' This query goes to GestorEstudioAmenazaEscenario and returns a DsEstudioAmenazaEscenario.
    ''' The threat lookups that take only the escenario-objetivo-estudio id use
    ''' GestorEstudioAmenazaObjetivo and a different dataset type.
    ''' </summary>
    Public Function ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(ByVal idEstudioEscenario As Integer, ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo
        Dim fachada As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
        Return fachada.ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(idEstudioEscenario, idEscenarioObjetivoEstudio)
    End Function
    ''' <summary>
    ''' This returns a DsEstudioAmenazaObjetivo, the same type that
    ''' GuardarRelacionObjetivoAmenazaEnEstudio and EliminarRelacionObjetivoAmenazaEstudio take, so
    ''' all three share one gestor and one data shape.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaObjetivo Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAmenazasPorIdEscenarioObjetivoEstudio
        Dim fachada As GestorEstudioAmenazaObjetivo = GestorEstudioAmenazaObjetivo.getInstance()
        Return fachada.ConsultarAmenazasPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)
    End Function

    ''' <summary>
    ''' The dataset is forwarded without inspection, so the rows it holds decide what the gestor
    ''' saves.
    ''' </summary>
    Public Sub GuardarRelacionObjetivoAmenazaEnEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarRelacionObjetivoAmenazaEnEstudio
        Dim fachada As GestorEstudioAmenazaObjetivo = GestorEstudioAmenazaObjetivo.getInstance()
        fachada.GuardarRelacionObjetivoAmenazaEnEstudio(dsEstudioAmenazaObjetivo)
    End Sub

    ''' <summary>
    ''' This is the delete counterpart of the save above. Like EliminarObjetivosEstudio, it takes a
    ''' dataset rather than an id.
    ''' </summary>
    Public Sub EliminarRelacionObjetivoAmenazaEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.EliminarRelacionObjetivoAmenazaEstudio
        Dim fachada As GestorEstudioAmenazaObjetivo = GestorEstudioAmenazaObjetivo.getInstance()
        fachada.EliminarRelacionObjetivoAmenazaEstudio(dsEstudioAmenazaObjetivo)
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this method returns an Integer rather than a dataset. The value is
    ''' whatever GestorEstudioAmenazaEscenario computes for the given escenario, passed back
    ''' untouched.
    ''' </summary>
    Public Function ConsultarAmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Integer) As Integer Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAmenazasNoRelacionadasConObjetivo
        Dim fachada As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
        Return fachada.ConsultarAmenazasNoRelacionadasConObjetivo(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' This is a single-id lookup on GestorEstudioArea.
    ''' ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante is the only other member that uses
    ''' this gestor.
    ''' </summary>
    Public Function ConsultarEstudioAreaPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEstudioAreaPorIdEstudioArea
        Dim fachada As GestorEstudioArea = GestorEstudioArea.getInstance()
        Return fachada.ConsultarEstudioAreaPorIdEstudioArea(idEstudioArea)
    End Function

    ''' <summary>
    ''' The escenario id goes first and the area id second, matching the other GestorEscenarioArea
    ''' queries. The result has the same DsEscenarioArea type that the two Guardar methods below
    ''' accept.
    ''' </summary>
    Public Function ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        Return fachada.ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(idEstudioEscenario, idEstudioArea)
    End Function

    ''' <summary>
    ''' GuardarEscenarioArea and GuardarOcurrenciaEscenarioArea take the same dataset type but call
    ''' different gestor methods. Calling the wrong one still compiles, so the choice must be made
    ''' by intent.
    ''' </summary>
    Public Sub GuardarEscenarioArea(ByVal escenarioArea As DsEscenarioArea) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarEscenarioArea
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        fachada.GuardarEscenarioArea(escenarioArea)
    End Sub

    ''' <summary>
    ''' This is the ocurrencia variant of the save above. It is forwarded to its own gestor method
    ''' on the same GestorEscenarioArea instance.
    ''' </summary>
    Public Sub GuardarOcurrenciaEscenarioArea(ByVal escenarioArea As DsEscenarioArea) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarOcurrenciaEscenarioArea
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        fachada.GuardarOcurrenciaEscenarioArea(escenarioArea)
    End Sub

    Public Function ConsultarEstudioCategoriaPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEstudioCategoriaPorIdEstudioCategoria
        ' Here getInstance is written without parentheses, which Visual Basic treats the same as
        ' getInstance(). The mix of both styles in this class does not change behaviour.
        Dim fachada As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return fachada.ConsultarEstudioCategoriaPorIdEstudioCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' This lookup pairs an area id with a categoria id, in that order. It mirrors
    ''' ConsultarAmenazasEnAreaAndCategoria, which takes the same arguments but calls a different
    ''' gestor method.
    ''' </summary>
    Public Function ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        Return fachada.ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(idEstudioArea, idEstudioCategoria)
    End Function

    ''' <summary>
    ''' The area-categoria version of the ocurrencia save. GuardarAreaCategoria further down takes
    ''' the same dataset type but calls a separate gestor method.
    ''' </summary>
    Public Sub GuardarOcurrenciaAreaCategoria(ByVal areaCategoria As DsAreaCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarOcurrenciaAreaCategoria
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        fachada.GuardarOcurrenciaAreaCategoria(areaCategoria)
    End Sub

    ''' <summary>
    ''' The escenario id comes before the categoria id, as in
    ''' ConsultarAmenazasEnEscenarioAndCategoria, which takes the same pair.
    ''' </summary>
    Public Function ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        Return fachada.ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(idEstudioEscenario, idEstudioCategoria)
    End Function

    ''' <summary>
    ''' This ocurrencia save takes the same DsEscenarioCategoria that GuardarEscenarioCategoria
    ''' takes below. Only the gestor method called differs.
    ''' </summary>
    Public Sub GuardarOcurrenciaEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarOcurrenciaEscenarioCategoria
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        fachada.GuardarOcurrenciaEscenarioCategoria(escenarioCategoria)
    End Sub

    ''' <summary>
    ''' This is the general save for the escenario-categoria pairing, forwarded to the same gestor
    ''' as the ocurrencia save above.
    ''' </summary>
    Public Sub GuardarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarEscenarioCategoria
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance()
        fachada.GuardarEscenarioCategoria(escenarioCategoria)
    End Sub

    ''' <summary>
    ''' The three ManejarEstadosMatriz methods each take only a study id and return nothing. Each
    ''' one goes to the gestor of its own pairing, here escenario-area, so any state change happens
    ''' inside that gestor.
    ''' </summary>
    Public Sub ManejarEstadosMatrizEscenariosAreas(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosMatrizEscenariosAreas
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance
        fachada.ManejarEstadosMatrizEscenariosAreas(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the escenario-categoria member of the ManejarEstadosMatriz trio. It is routed to
    ''' GestorEscenarioCategoria with the study id unchanged.
    ''' </summary>
    Public Sub ManejarEstadosMatrizEscenariosCategorias(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosMatrizEscenariosCategorias
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        fachada.ManejarEstadosMatrizEscenariosCategorias(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the area-categoria member of the trio, routed to GestorAreaCategoria.
    ''' </summary>
    Public Sub ManejarEstadosMatrizAreasCategorias(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosMatrizAreasCategorias
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        fachada.ManejarEstadosMatrizAreasCategorias(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the general save for the area-categoria pairing, distinct from
    ''' GuardarOcurrenciaAreaCategoria above although both take a DsAreaCategoria.
    ''' </summary>
    Public Sub GuardarAreaCategoria(ByVal areaCategoria As DsAreaCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.GuardarAreaCategoria
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        fachada.GuardarAreaCategoria(areaCategoria)
    End Sub

    ''' <summary>
    ''' The three ManejarEstadosVerMatrizAmenazas methods parallel the ManejarEstadosMatriz trio
    ''' above, using the same three gestors, but each calls a separately named gestor method.
    ''' </summary>
    Public Sub ManejarEstadosVerMatrizAmenazasEscenariosAreas(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosVerMatrizAmenazasEscenariosAreas
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance
        fachada.ManejarEstadosVerMatrizAmenazasEscenariosAreas(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the escenario-categoria Ver variant, routed to GestorEscenarioCategoria.
    ''' </summary>
    Public Sub ManejarEstadosVerMatrizAmenazasEscenariosCategorias(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosVerMatrizAmenazasEscenariosCategorias
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        fachada.ManejarEstadosVerMatrizAmenazasEscenariosCategorias(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the area-categoria Ver variant, routed to GestorAreaCategoria.
    ''' </summary>
    Public Sub ManejarEstadosVerMatrizAmenazasAreasCategorias(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ManejarEstadosVerMatrizAmenazasAreasCategorias
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        fachada.ManejarEstadosVerMatrizAmenazasAreasCategorias(idEstudio)
    End Sub

    ''' <summary>
    ''' The two Fijar methods go to GestorEscenarioObjetivoEstudio with only the study id. Which
    ''' state each one sets is decided entirely inside the gestor.
    ''' </summary>
    Public Sub FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        fachada.FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos(idEstudio)
    End Sub

    ''' <summary>
    ''' This is the counterpart of the Fijar call above. It returns nothing, so a caller learns of a
    ''' failure only through an exception.
    ''' </summary>
    Public Sub FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        fachada.FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos(idEstudio)
    End Sub

    ''' <summary>
    ''' The actualizarEstado flag is passed through unchanged. Whether it triggers any update
    ''' alongside the query is decided by the gestor, not here.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas
        Dim fachada As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        Return fachada.ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(idEstudio, actualizarEstado)
    End Function


    ''' <summary>
    ''' This delete takes a single Integer id instead of a dataset. An id with no matching record is
    ''' handled, or not, by GestorEscenarioArea.
    ''' </summary>
    Public Sub EliminarEscenarioArea(ByVal idEscenarioArea As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.EliminarEscenarioArea
        Dim fachada As GestorEscenarioArea = GestorEscenarioArea.getInstance
        fachada.EliminarEscenarioArea(idEscenarioArea)
    End Sub

    ''' <summary>
    ''' This is the escenario-categoria id-based delete, routed to GestorEscenarioCategoria.
    ''' </summary>
    Public Sub EliminarEscenarioCategoria(ByVal idEscenarioCategoria As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.EliminarEscenarioCategoria
        Dim fachada As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        fachada.EliminarEscenarioCategoria(idEscenarioCategoria)
    End Sub

    ''' <summary>
    ''' This is the area-categoria id-based delete, routed to GestorAreaCategoria. Together with the
    ''' two above, it completes one delete per pairing.
    ''' </summary>
    Public Sub EliminarAreaCategoria(ByVal idAreaCategoria As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.EliminarAreaCategoria
        Dim fachada As GestorAreaCategoria = GestorAreaCategoria.getInstance
        fachada.EliminarAreaCategoria(idAreaCategoria)
    End Sub

    ''' <summary>
    ''' This study-level query and the one below both return DsEstudioEscenario from
    ''' GestorEstudioEscenario. They call different gestor methods, so the rows each one selects are
    ''' decided there.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante
        Dim fachada As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return fachada.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
    End Function

    ''' <summary>
    ''' Same gestor and return type as the query above. Only the gestor method, and so the selection
    ''' of escenarios, differs.
    ''' </summary>
    Public Function ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos(ByVal idEstudio As Integer) As DsEstudioEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos
        Dim fachada As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return fachada.ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos(idEstudio)
    End Function

    ''' <summary>
    ''' This is the area counterpart of the escenario query at the top of this group, routed to
    ''' GestorEstudioArea.
    ''' </summary>
    Public Function ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante
        Dim fachada As GestorEstudioArea = GestorEstudioArea.getInstance
        Return fachada.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
    End Function

    ''' <summary>
    ''' This is the categoria counterpart, routed to GestorEstudioCategoriaRiesgo, the same gestor
    ''' ConsultarEstudioCategoriaPorIdEstudioCategoria uses. The unusual capitalisation in the name
    ''' must match the interface member exactly.
    ''' </summary>
    Public Function ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaTres.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante
        Dim fachada As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return fachada.ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(idEstudio)
    End Function

End Class
