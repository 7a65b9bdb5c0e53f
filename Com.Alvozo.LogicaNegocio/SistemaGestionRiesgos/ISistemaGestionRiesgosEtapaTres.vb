' Declares operations for relating a study's scenarios, areas and categories to each other and to
' objectives and threats. Each of the three pairwise matrices (scenario by area, scenario by
' category, area by category) gets a two-key read, a save, an occurrence save, a delete by row
' identifier and two state Subs. Scenario objectives form a chain from scenario to objective to
' threat. All data moves through typed DataSets keyed by study-level identifiers such as
' idEstudioEscenario, idEstudioArea and idEstudioCategoria.
Namespace SistemaGestionRiesgos
    Public Interface ISistemaGestionRiesgosEtapaTres
        ''' <summary>
        ''' Each threat read takes two study-level identifiers and returns the DataSet type of its
        ''' own matrix: DsEscenarioArea, DsEscenarioCategoria or DsAreaCategoria.
        ''' </summary>
        Function ConsultarAmenazasEnEscenarioAndDependencia(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea
        Function ConsultarAmenazasEnEscenarioAndCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria
        Function ConsultarAmenazasEnAreaAndCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        ''' <summary>
        ''' Takes both idEscenario and idEstudioEscenario, so the caller must hold both identifiers
        ''' for the scenario.
        ''' </summary>
        Function ConsultarRelacionEscenarioObjetivoYNoEstudio(ByVal idEscenario As Integer, ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivo
        Function ConsultarEstudioEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioEscenario
        Function ConsultarObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEscenarioObjetivoEstudio
        ''' <summary>
        ''' Save and delete share the DsEscenarioObjetivoEstudio type that
        ''' ConsultarObjetivosPorIdEstudioEscenario returns, so the same DataSet can be passed to
        ''' either.
        ''' </summary>
        Sub GuardarRelacionEscenarioObjetivoEnEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio)
        Sub EliminarObjetivosEstudio(ByVal dsEscenarioObjetivoEstudio As DsEscenarioObjetivoEstudio)
        Function ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEscenarioObjetivoEstudio
        ''' <summary>
        ''' Second step of the chain: given an objective within a scenario, it returns
        ''' DsEstudioAmenazaEscenario, while the saved objective-threat links use
        ''' DsEstudioAmenazaObjetivo.
        ''' </summary>
        Function ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(ByVal idEstudioEscenario As Integer, ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaEscenario
        Function ConsultarAmenazasPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaObjetivo
        Sub GuardarRelacionObjetivoAmenazaEnEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo)
        Sub EliminarRelacionObjetivoAmenazaEstudio(ByVal dsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo)
        ''' <summary>
        ''' Returns an Integer, not rows.
        ''' </summary>
        Function ConsultarAmenazasNoRelacionadasConObjetivo(idEstudioEscenario As Integer) As Integer
        Function ConsultarEstudioAreaPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsEstudioArea
        Function ConsultarEscenarioAreaPorIdEstudioEscenarioAndIdEstudioArea(ByVal idEstudioEscenario As Integer, ByVal idEstudioArea As Integer) As DsEscenarioArea
        Sub GuardarEscenarioArea(ByVal escenarioArea As DsEscenarioArea)
        Sub GuardarOcurrenciaEscenarioArea(ByVal escenarioArea As DsEscenarioArea)
        Function ConsultarEstudioCategoriaPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioCategoria
        Function ConsultarAreaCategoriaPorIdEstudioAreaAndIdEstudioCategoria(ByVal idEstudioArea As Integer, ByVal idEstudioCategoria As Integer) As DsAreaCategoria
        Sub GuardarOcurrenciaAreaCategoria(ByVal areaCategoria As DsAreaCategoria)
        Function ConsultarEscenarioCategoriaPorIdEstudioEscenarioAndIdEstudioCategoria(ByVal idEstudioEscenario As Integer, ByVal idEstudioCategoria As Integer) As DsEscenarioCategoria
        Sub GuardarOcurrenciaEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria)
        Sub GuardarEscenarioCategoria(ByVal escenarioCategoria As DsEscenarioCategoria)
        ''' <summary>
        ''' The matrix state Subs, for both editing and viewing, take only idEstudio and return
        ''' nothing.
        ''' </summary>
        Sub ManejarEstadosMatrizEscenariosAreas(ByVal idEstudio As Integer)
        Sub ManejarEstadosMatrizEscenariosCategorias(ByVal idEstudio As Integer)
        Sub ManejarEstadosMatrizAreasCategorias(ByVal idEstudio As Integer)
        Sub GuardarAreaCategoria(ByVal areaCategoria As DsAreaCategoria)
        Sub ManejarEstadosVerMatrizAmenazasEscenariosAreas(ByVal idEstudio As Integer)
        Sub ManejarEstadosVerMatrizAmenazasEscenariosCategorias(ByVal idEstudio As Integer)
        Sub ManejarEstadosVerMatrizAmenazasAreasCategorias(ByVal idEstudio As Integer)
        Sub FijarEstadoEnEstudioEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer)
        Sub FijarEstadoTerminadoEnEstablecerRelacionEscenariosObjetivos(ByVal idEstudio As Integer)
        Function ConsultarEscenariosPorIdEstudioEnRelacionObjetivosAmenazas(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsEstudioEscenario
        Sub EliminarEscenarioArea(ByVal idEscenarioArea As Integer)
        Sub EliminarEscenarioCategoria(ByVal idEscenarioCategoria As Integer)
        Sub EliminarAreaCategoria(ByVal idAreaCategoria As Integer)
        ''' <summary>
        ''' These reads for scenarios, areas and critical categories take only idEstudio. They
        ''' return the study-level DataSets DsEstudioEscenario, DsEstudioArea and
        ''' DsEstudioCategoria.
        ''' </summary>
        Function ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioEscenario
        Function ConsultarEscenariosPorIdEstudioParaEstablecerRelacionConObjetivos(ByVal idEstudio As Integer) As DsEstudioEscenario
        Function ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioArea
        Function ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioCategoria
    End Interface
End Namespace
