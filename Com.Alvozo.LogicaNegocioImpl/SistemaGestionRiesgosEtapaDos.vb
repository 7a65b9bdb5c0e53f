Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

''' <summary>
''' Implementación de la Logica de Negocio del punto de entrada SGR
''' </summary>
Public Class SistemaGestionRiesgosEtapaDos
    Implements ISistemaGestionRiesgosEtapaDos

#Region " Categorías de riesgo "

    ''' <summary>
    ''' Every member of this class fetches a gestor singleton through getInstance and forwards
    ''' its arguments unchanged. The class keeps no state, checks no argument and catches no
    ''' exception. Zero ids, Nothing datasets and gestor exceptions therefore reach the gestor
    ''' or the caller exactly as they are. This query is scoped by both company and study, with
    ''' IdEmpresa first; the other category queries take only the study.
    ''' </summary>
    Public Function ConsultarCategoriasRiesgoEmpresa(ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasRiesgoEmpresa
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return ins.ConsultarCategoriasRiesgoEmpresa(IdEmpresa, IdEstudio)
    End Function

''' <summary>
''' Guarda las categorías de riesgo aplicables al estudio
''' </summary>
''' <param name="dsEstudioCategoria">Dataset que contiene información de las categorías de riesgo</param>
Public Sub GuardarRiesgosAplicables(ByVal dsEstudioCategoria As LogicaNegocio.DsEstudioCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarRiesgosAplicables
Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
ins.GuardarRiesgosAplicables(dsEstudioCategoria)
End Sub

    ''' <summary>
    ''' Guarda la calificación de churman applicada a las categorias seleccionadas.
    ''' </summary>
    Public Function GuardarCalificacionChurman(ByVal calificacion As DsCalificacion) As DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarCalificacionChurman
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        ' Saving the Churchman rating returns a DsEstudioCategoria, not the DsCalificacion
        ' passed in. The caller receives the category data produced after the save.
        Return ins.GuardarCalificacionChurman(calificacion)
    End Function

    ''' <summary>
''' Consulta la información básica, relacionada con las categorías de riesgo, de un estudio dado
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
''' <returns>Dataset que contiene la información de las categorías de riesgo</returns>
Public Function ConsultarCategoriasPorEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasPorEstudio
Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
Return ins.ConsultarCategoriasPorEstudio(idEstudio)
End Function

''' <summary>
''' Consulta la información básica, relacionada con las categorías de riesgo, de un estudio dado
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="actualizarEstado">Indica si se desea cambiar el estado al estudio al consultar el listado.</param>
''' <returns>Dataset que contiene la información de las categorías de riesgo</returns>
    Public Function ConsultarCategoriasCriticasPorEstudioConManejoEstado(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasCriticasPorEstudioConManejoEstado
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        ' This method delegates to ConsultarCategoriasPorEstudioConManejoEstado, not to the
        ' ConsultarCategoriasCriticasPorEstudio gestor call used below. actualizarEstado is
        ' forwarded as given. According to the parameter description, True changes the study's
        ' state as part of the query, so this call is not read-only when True.
        Return ins.ConsultarCategoriasPorEstudioConManejoEstado(idEstudio, actualizarEstado)
    End Function

    ''' <summary>
    ''' Consulta la información básica, relacionada con las categorías de riesgo, de un estudio dado
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Dataset que contiene la información de las categorías de riesgo</returns>
    Public Function ConsultarCategoriasCriticasPorEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasCriticasPorEstudio
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return ins.ConsultarCategoriasCriticasPorEstudio(idEstudio)
    End Function

    ''' <summary>
''' Guarda las categorías de riesgo críticas del estudio
''' </summary>
''' <param name="dsEstudioCategoria">Dataset que contiene información de las categorías de riesgo</param>
Public Sub GuardarRiesgosCriticos(ByVal dsEstudioCategoria As LogicaNegocio.DsEstudioCategoria) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarRiesgosCriticos
Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
ins.GuardarRiesgosCriticos(dsEstudioCategoria)
End Sub
#End Region

    ''' <summary>
''' Adiciona el tamaño de la muestra al estudio
''' </summary>
    Public Sub AdicionarNumeroParticipante(ByVal idEstudio As Integer, ByVal numeroParticipante As Integer) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.AdicionarNumeroParticipante
        Dim ins As GestorEstudio = GestorEstudio.getInstance
        ' numeroParticipante is forwarded without a range check, so zero or negative values
        ' reach the gestor.
        ins.AdicionarNumeroParticipante(idEstudio, numeroParticipante)

    End Sub

    ''' <summary>
    ''' Obtiene la calificación de churman realizada para las categorias seleccionada para un analisis.
    ''' </summary>
    Public Function ConsultarCalificacionChurmanPoridEstudio(ByVal idEstudio As Integer) As DsCalificacion Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarCalificacionChurmanPoridEstudio
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        ' This reads back the rating by study id, in the same DsCalificacion shape that
        ' GuardarCalificacionChurman accepts.
        Return ins.ConsultarCalificacionChurmanPoridEstudio(idEstudio)
    End Function

#Region " Documentación SGR - Amenazas"

    ''' <summary>
    ''' Consulta las amenazas asociadas a un estudio
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio</param>
    ''' <returns>Dataset de las amenazas</returns>
    Public Function ConsultarAmenazasPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenaza Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorIdEstudio
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' This returns DsEstudioAmenaza from GestorEstudioAmenaza. The category-filtered query
        ' below returns DsRiesgoAmenazaEstudio from GestorEstudioRiesgoAmenaza, so the two
        ' "threats of a study" results have different dataset shapes.
        Return ins.ConsultarEstudioAmenazaPoridEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Guarda la información relacionado amenazas de un estudio
    ''' </summary>
    ''' <param name="dsRiesgoAmenazaEstudio">dsRiesgoAmenazaEstudio</param>
    Public Sub GuardarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As LogicaNegocio.DsRiesgoAmenazaEstudio) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarAmenazasEstudio
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ins.GuardarAmenazasEstudio(dsRiesgoAmenazaEstudio)
    End Sub

    ''' <summary>
    ''' Consulta las amenazas de un estudio
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio</param>
    ''' <param name="idCategoria">Identificador de la categoria</param>
    ''' <returns>Dataset de las amenazas</returns>
    Public Function ConsultarAmenazaPoridEstudioAndidCategoria(ByVal idEstudio As Integer, ByVal idCategoria As Integer) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarAmenazaPoridEstudioAndidCategoria
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' This is the category-filtered threat list, returned as DsRiesgoAmenazaEstudio. That
        ' is the same dataset type saved by GuardarAmenazasEstudio and removed by
        ' EliminarAmenazasEstudio.
        Return ins.ConsultarAmenazaPoridEstudioAndidCategoria(idEstudio, idCategoria)
    End Function

    ''' <summary>
    ''' Elimina las amenazas de un estudio
    ''' </summary>
    ''' <param name="dsRiesgoAmenazaEstudio">dsRiesgoAmenazaEstudio</param>
    Public Sub EliminarAmenazasEstudio(ByVal dsRiesgoAmenazaEstudio As LogicaNegocio.DsRiesgoAmenazaEstudio) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.EliminarAmenazasEstudio
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' Deletion is driven by the dataset passed in, not by an id. Which threats are removed
        ' depends on the rows the gestor finds in it.
        ins.EliminarAmenazasEstudio(dsRiesgoAmenazaEstudio)
    End Sub

    ''' <summary>
    ''' Consulta las amenazas de un estudio por el identificador de la amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio - amenaza</param>
    ''' <returns>Dataset de las amenazas</returns>
    Public Function ConsultarEstudioAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenaza Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return ins.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
    End Function

#Region "Documentación SGR - Amenazas - Agente Generador"

    ''' <summary>
    ''' Consulta las vulnerabilidades de empresa para ser asociada a una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio</param>
    ''' <returns>Dataset de las vulnerabilidad de la empresa</returns>
    Public Function ConsultarVulnerabilidadesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaVulnerabilidad Implements ISistemaGestionRiesgosEtapaDos.ConsultarVulnerabilidadesAmenaza
        Dim ins As GestorEstudioAmenazaVulnerabilidad = GestorEstudioAmenazaVulnerabilidad.getInstance
        ' idEstudioAmenaza identifies the study–threat link, and idEmpresa comes second. The
        ' same (study–threat, company) pair and order is used for agents and assets.
        Return ins.ConsultarVulnerabilidadesAmenaza(idEstudioAmenaza, idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta los agentes generadores de empresa para ser asociada a una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Dataset de las agentes generadores de la empresa</returns>
    Public Function ConsultarAgentesAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaAgente Implements ISistemaGestionRiesgosEtapaDos.ConsultarAgentesAmenaza
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        Return ins.ConsultarAgentesAmenaza(idEstudioAmenaza, idEmpresa)
    End Function

    ''' <summary>
    ''' Consulta los segmentos de un estudio y amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio</param>
    ''' <returns>Dataset de las segmentos de la amenaza</returns>
    Public Function ConsultarSegmentosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento Implements ISistemaGestionRiesgosEtapaDos.ConsultarSegmentosAmenaza
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        ' Segments are read through GestorEstudioAmenazaAgente, the same gestor used for
        ' agents. The second argument is the agent id, so the segment list depends on which
        ' agent is selected.
        Return ins.ConsultarSegmentosAmenaza(idEstudioAmenaza, idAgente)
    End Function

    ''' <summary>
    ''' Guarda la relación entre la amenaza y los segmentos
    ''' </summary>
    ''' <param name="dsEstudioAmenazaSegmento">Dataset de los segmentos de la amenaza</param>
    Public Sub GuardarSegmentoAmenaza(ByVal dsEstudioAmenazaSegmento As DsEstudioAmenazaSegmento) Implements ISistemaGestionRiesgosEtapaDos.GuardarSegmentoAmenaza
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        ' The save also goes through the agent gestor, using GuardarRelacionAmenazaSegmento.
        ' The whole dataset is forwarded, so any filtering of rows happens there.
        ins.GuardarRelacionAmenazaSegmento(dsEstudioAmenazaSegmento)
    End Sub

#End Region
#Region "Documentación SGR - Amenazas - Activos "

    ''' <summary>
    ''' Consulta los activos de empresa para ser asociada a una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio</param>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Dataset de las activos de la empresa</returns>
    Public Function ConsultarActivosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer) As DsEstudioAmenazaActivo Implements ISistemaGestionRiesgosEtapaDos.ConsultarActivosAmenaza
        Dim ins As GestorEstudioAmenazaActivo = GestorEstudioAmenazaActivo.getInstance
        Return ins.ConsultarActivosAmenaza(idEstudioAmenaza, idEmpresa)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Area Organizacional"

    ''' <summary>
    ''' Consulta las areas organizacional para ser asociada a una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Dataset de las areas</returns>
    Public Function ConsultarAreasAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarAreasAmenaza
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ' The second argument is idEstudio. Vulnerabilities, agents and assets are looked up
        ' with idEmpresa instead, so areas are scoped per study rather than per company.
        ' Passing a company id here compiles but selects another study.
        Return ins.ConsultarAreasAmenaza(idEstudioAmenaza, idEstudio)
    End Function

#End Region
#Region "Documentación SGR - Amenazas - Escenario"

    ''' <summary>
    ''' Consulta los escenarios dada una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Dataset de los escenarios</returns>
    Public Function ConsultarEscenariosAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarEscenariosAmenaza
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance

        ' As with areas, the second argument is idEstudio, not idEmpresa. Scenarios are scoped
        ' per study, and a company id passed here would still compile.
        Return ins.ConsultarEscenariosAmenaza(idEstudioAmenaza, idEstudio)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Incidentes"

    ''' <summary>
    ''' Consulta los incidentes de empresa para ser asociados a una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador de la amenaza</param>
    ''' <returns>Dataset de los incidentes</returns>
    Public Function ConsultarIncidentesAmenaza(ByVal idEstudioAmenaza As Integer) As DsIncidenteSeguridad Implements ISistemaGestionRiesgosEtapaDos.ConsultarIncidentesAmenaza
        Dim ins As GestorIncidenteSeguridad = GestorIncidenteSeguridad.getInstance
        ' Incidents are looked up by the study–threat link id, so the same incident catalogue
        ' entry can appear under different threats.
        Return ins.ConsultarIncidenteSeguridadPoridEstudioAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Elimina un incidente de seguridad
    ''' </summary>
    ''' <param name="idIncidenteSeguridad">Identificador del incidente</param>
    Public Sub EliminarIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) Implements ISistemaGestionRiesgosEtapaDos.EliminarIncidenteSeguridad
        Dim ins As GestorIncidenteSeguridad = GestorIncidenteSeguridad.getInstance
        ' Deletion is by incident id alone; nothing here checks which threat or study the
        ' incident belongs to.
        ins.EliminarIncidenteSeguridad(idIncidenteSeguridad)
    End Sub

    ''' <summary>
    ''' Carga la información de un incidente de seguridad
    ''' </summary>
    ''' <param name="idIncidenteSeguridad">Identificador del incidente</param>
    ''' <returns>Dataset del incidente</returns>
    Public Function CargarIncidenteSeguridad(ByVal idIncidenteSeguridad As Integer) As DsIncidenteSeguridad Implements ISistemaGestionRiesgosEtapaDos.CargarIncidenteSeguridad
        Dim ins As GestorIncidenteSeguridad = GestorIncidenteSeguridad.getInstance
        ' Loading one incident uses the gestor's lookup by incident id and returns the same
        ' DsIncidenteSeguridad type as the per-threat list.
        Return ins.ConsultarIncidenteSeguridadPoridIncidenteSeguridad(idIncidenteSeguridad)
    End Function

    ''' <summary>
    ''' Guarda la información de un incidente de seguridad
    ''' </summary>
    ''' <param name="incidenteSeguridad">Dataset del incidente</param>
    Public Sub GuardarIncidenteSeguridad(ByVal incidenteSeguridad As DsIncidenteSeguridad) Implements ISistemaGestionRiesgosEtapaDos.GuardarIncidenteSeguridad
        Dim ins As GestorIncidenteSeguridad = GestorIncidenteSeguridad.getInstance
        ' The whole incident dataset is forwarded. Whether a row is inserted or updated is
        ' left to the gestor.
        ins.GuardarIncidenteSeguridad(incidenteSeguridad)
    End Sub

#End Region

    ''' <summary>
    ''' Consulta los tipos de riesgo de una empresa
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Dataset de los tipos de riesgo</returns>
    Public Function ConsultarTiposRiesgo(ByVal idEmpresa As Integer) As DsTipoRiesgo Implements ISistemaGestionRiesgosEtapaDos.ConsultarTiposRiesgo
        Dim ins As GestorTipoRiesgo = GestorTipoRiesgo.getInstance
        Return ins.ConsultarTipoRiesgoPoridEmpresa(idEmpresa)
    End Function

    ''' <summary>
    ''' Guarda la documentación de una amenaza con sus relaciones
    ''' </summary>
    Public Sub GuardarDocumentacionAmenaza(ByVal estudioAmenaza As DsEstudioAmenaza, ByVal dsEstudioAmenazaVulnerabilidad As DsEstudioAmenazaVulnerabilidad, ByVal dsEstudioAmenazaAgente As DsEstudioAmenazaAgente, ByVal dsEstudioAmenazaActivo As DsEstudioAmenazaActivo, ByVal dsEstudioAmenazaArea As DsEstudioAmenazaArea, ByVal dsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario) Implements ISistemaGestionRiesgosEtapaDos.GuardarDocumentacionAmenaza
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The threat and its five relation datasets (vulnerabilities, agents, assets, areas,
        ' scenarios) go to a single gestor call. How they are saved together, and what happens
        ' if one of them fails, is decided inside GuardarEstudioAmenaza. The argument order
        ' must stay aligned with that method's positional parameters.
        ins.GuardarEstudioAmenaza(estudioAmenaza, dsEstudioAmenazaVulnerabilidad, dsEstudioAmenazaAgente, dsEstudioAmenazaActivo, dsEstudioAmenazaArea, dsEstudioAmenazaEscenario)
    End Sub

#End Region

#Region "Documentación SGR - Amenazas - Riesgo Inherente - Categoría de Riesgo"

    ''' <summary>
''' Consulta el riesgo inherente de las categorias de riesgo asociadas a un idenificador de estudio
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
''' <returns>Dataset que contiene la información de las criticidades y amenazas por categoria de riesgo</returns>
    Public Function ConsultarRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarRiesgoInherentePorCategoriaRiesgo
Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
Return ins.ConsultarRiesgoInherentePorCategoriaRiesgo(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta el riesgo inherente maximo de las categorias de riesgo asociadas a un idenificador de estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Dataset que contiene la información de las criticidades y amenazas por categoria de riesgo</returns>
    Public Function ConsultarNivelRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As LogicaNegocio.DsRiesgoAmenazaEstudio Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarNivelRiesgoInherentePorCategoriaRiesgo
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' This takes both the study and the category and returns DsRiesgoAmenazaEstudio, the
        ' same type as the whole-study category query above.
        Return ins.ConsultarNivelRiesgoInherentePorCategoriaRiesgo(idEstudio, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Consulta los datos de una categoría de riesgo de un estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="idCategoriaRiesgo">Identificador de la categoría de riesgo</param>
    Public Function ConsultarDatosCategoriaRiesgo(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaDos.ConsultarDatosCategoriaRiesgo
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        Return ins.ConsultarDatosCategoriaRiesgo(idEstudio, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Consulta la distribución de las amenazas de una categoría en los rangos de pérdida
    ''' </summary>
    Public Function ConsultarDistribucionAmenazasEnRangosDePerdida(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements ISistemaGestionRiesgosEtapaDos.ConsultarDistribucionAmenazasEnRangosDePerdida
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' CType converts the gestor's result to DsRangoPerdidaEstudio. If that call ever
        ' returns a different dataset type, this throws InvalidCastException at run time
        ' instead of failing to compile. Nothing passes through as Nothing.
        Return CType(ins.ConsultarDistribucionAmenazasEnRangosDePerdida(idEstudio, idCategoriaRiesgo, idNivel), DsRangoPerdidaEstudio)
    End Function

    ''' <summary>
    ''' Carga los identificadores de estudio y categoría de riesgo
    ''' </summary>
    ''' <param name="idRiesgoAmenazaEstudio">Identificador del riesgo - amenaza - estudio</param>
    Public Function CargarIdentificadoresDeEstudioAndCategoriaRiesgo(ByVal idRiesgoAmenazaEstudio As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndCategoriaRiesgo
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' This starts from an idRiesgoAmenazaEstudio. The sibling method below reaches the
        ' same kind of identifiers from an idEstudioCategoria; both return
        ' DsRiesgoAmenazaEstudio.
        Return ins.CargarIdentificadoresDeEstudioAndCategoriaRiesgo(idRiesgoAmenazaEstudio)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de una categoría del estudio
    ''' </summary>
    Public Function ConsultarAmenazasPorCategoria(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorCategoria
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        ' actualizarEstado is forwarded unchanged. A True value asks the gestor to update
        ' state while listing the category's threats.
        Return ins.ConsultarAmenazasPorIdEstudioCategoria(idEstudioCategoria, actualizarEstado)
    End Function

    ''' <summary>
    ''' Carga los identificadores de estudio y categoría de riesgo por estudio - categoría
    ''' </summary>
    ''' <param name="idEstudioCategoria">Identificador del estudio - categoría</param>
    Public Function CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' This starts from idEstudioCategoria instead of idRiesgoAmenazaEstudio; the result
        ' type is the same as above.
        Return ins.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de una categoría en un rango de pérdida
    ''' </summary>
    Public Function ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorRangoPerdidaAndCategoria
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' The argument order here is idRango, idNivel, idEstudio, idCategoriaRiesgo. The
        ' distribution query above takes idEstudio, idCategoriaRiesgo, idNivel. All four are
        ' Integer, so a swapped argument still compiles and silently queries the wrong range,
        ' level or study.
        Return ins.ConsultarAmenazasPorRangoPerdidaAndCategoria(idRango, idNivel, idEstudio, idCategoriaRiesgo)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de una categoría en una celda del semáforo de riesgo inherente
    ''' </summary>
    Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRI(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRI
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        ' Probability comes before impact. Both are Integer, so swapping them compiles and
        ' transposes the grid cell, for example asking for probability 4 / impact 2 instead of
        ' 2 / 4.
        Return ins.ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto(idEstudioCategoria, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Obtiene el color del semáforo de riesgo inherente para una probabilidad e impacto
    ''' </summary>
    Public Function ObtenerColorSemaforoRiesgoInherente(ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer, ByVal idEmpresa As Integer) As DsCriticidad Implements ISistemaGestionRiesgosEtapaDos.ObtenerColorSemaforoRiesgoInherente
        Dim ins As GestorCriticidad = GestorCriticidad.getInstance
        ' Probability and impact come first and idEmpresa last. The colour is looked up per
        ' company, so the same cell can come back with different colours for different
        ' companies. Swapping the two values transposes the cell.
        Return ins.ObtenerColorSemaforoRiesgoInherente(valorProbabilidad, valorImpacto, idEmpresa)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Riesgo Inherente - Agente Generador"

    ''' <summary>
    ''' Consulta el riesgo inherente de los agentes generadore asociadas a un estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Dataset que contiene la información de las amenazas por agente generador</returns>
    Public Function ConsultarRiesgoInherentePorAgenteGenerador(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaAgente Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarRiesgoInherentePorAgenteGenerador
        Dim ins As GestorEstudioAgente = GestorEstudioAgente.getInstance
        Return ins.ConsultarRiesgoInherentePorAgenteGenerador(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un agente generador del estudio
    ''' </summary>
    Public Function ConsultarAmenazasPorAgenteGenerador(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorAgenteGenerador
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return ins.ConsultarAmenazasPorAgenteGenerador(idEstudio, idAgente)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un agente en una celda del semáforo de riesgo inherente
    ''' </summary>
    Public Function ConsultarAmenazasDeAgentePorCeldaSemaforoRI(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasDeAgentePorCeldaSemaforoRI
        Dim ins As GestorEstudioAgente = GestorEstudioAgente.getInstance
        ' Probability and impact follow idEstudio and idAgente in this order. All four are
        ' Integer, so a swap compiles and queries a different cell or agent.
        Return ins.ConsultarAmenazasPoridAgenteAndValorProbabilidadAndValorImpacto(idEstudio, idAgente, valorProbabilidad, valorImpacto)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Riesgo Inherente - Segmento"

    ''' <summary>
''' Consulta el riesgo inherente de los segmentos asociadas a un estudio
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="idAgente">Identificador del Agente</param>
''' <returns>Dataset que contiene la información de las criticidades y las amenazas del segmento</returns>
    Public Function ConsultarRiesgoInherentePorSegmentos(ByVal idEstudio As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaSegmento Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarRiesgoInherentePorSegmentos
        Dim ins As GestorEstudioAgenteSegmento = GestorEstudioAgenteSegmento.getInstance
        Return ins.ConsultarRiesgoInherentePorSegmentos(idEstudio, idAgente)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un segmento en una celda del semáforo de riesgo inherente
    ''' </summary>
    Public Function ConsultarAmenazasDeSegmentoPorCeldaSemaforoRI(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasDeSegmentoPorCeldaSemaforoRI
        Dim ins As GestorEstudioAgenteSegmento = GestorEstudioAgenteSegmento.getInstance
        ' The gestor method name lists idSegmento before idAgente, but the arguments go as
        ' idEstudio, idAgente, idSegmento, then probability and impact. Keep this order. All
        ' five are Integer, so a reordering would compile and select another cell or segment.
        Return ins.ConsultarAmenazasPoridSegmentoAndidAgenteAndValorProbabilidadAndValorImpacto(idEstudio, idAgente, idSegmento, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un agente generador y segmento del estudio
    ''' </summary>
    Public Function ConsultarAmenazasPorAgenteGeneradorAndSegmento(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idSegmento As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorAgenteGeneradorAndSegmento
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return ins.ConsultarAmenazasPorAgenteGeneradorAndSegmento(idEstudio, idAgente, idSegmento)
    End Function

    ''' <summary>
    ''' Carga el identificador del agente de un segmento
    ''' </summary>
    ''' <param name="idSegmento">Identificador del segmento</param>
    Public Function CargarIdentificadorAgente(ByVal idSegmento As Integer) As DsEstudioAmenazaAgente Implements ISistemaGestionRiesgosEtapaDos.CargarIdentificadorAgente
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        ' The input is a segment id, and the result is a DsEstudioAmenazaAgente carrying the
        ' agent that segment belongs to. This lets callers navigate from a segment back to its
        ' agent.
        Return ins.ConsultarIdentificadorAgentePorIdSegmento(idSegmento)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Riesgo Inherente - Area Organizacional"

    ''' <summary>
''' Consulta el riesgo inherente de las areas organizacionales asociadas a un estudio
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
''' <returns>Dataset que contiene la información de las criticidades y las amenazas por areas organizacionales</returns>
    Public Function ConsultarRiesgoInherentePorAreaOrganizacional(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaArea Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarRiesgoInherentePorAreaOrganizacional
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        Return ins.ConsultarRiesgoInherentePorAreaOrganizacional(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta las areas organizacionales de un estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarAreasPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarAreasPorIdEstudio
        Dim ins As GestorEstudioArea = GestorEstudioArea.getInstance
        ' GestorEstudioArea offers two per-study area queries, this one and
        ' ConsultarAreasOrgAsociadasAIdEstudio; both return DsEstudioArea.
        Return ins.ConsultarAreasPorIdEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un area organizacional del estudio
    ''' </summary>
    Public Function ConsultarAmenazasPorAreaOrganizacional(ByVal idEstudioArea As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorAreaOrganizacional
        Dim ins As GestorEstudioArea = GestorEstudioArea.getInstance
        ' actualizarEstado is forwarded unchanged. A True value asks the gestor to update
        ' state while listing the area's threats.
        Return ins.ConsultarAmenazasPorAreaOrganizacional(idEstudioArea, actualizarEstado)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un area en una celda del semáforo de riesgo inherente
    ''' </summary>
    Public Function ConsultarAmenazasDeAreaPorCeldaSemaforoRI(ByVal idEstudioArea As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasDeAreaPorCeldaSemaforoRI
        Dim ins As GestorEstudioArea = GestorEstudioArea.getInstance
        ' Probability comes before impact after idEstudioArea. A swap between the two compiles
        ' and transposes the cell.
        Return ins.ConsultarAmenazasPorIdEstudioAreaAndValorProbabilidadAndValorImpacto(idEstudioArea, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Consulta los datos de un area organizacional de un estudio
    ''' </summary>
    Public Function ConsultarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarDatosArea
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        Return ins.ConsultarDatosArea(idEstudio, idArea)
    End Function

    ''' <summary>
    ''' Consulta el riesgo inherente maximo de un area organizacional
    ''' </summary>
    Public Function ConsultarNivelRiesgoInherentePorArea(ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarNivelRiesgoInherentePorArea
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ' This takes both the study and the area and returns DsEstudioAmenazaArea.
        Return ins.ConsultarNivelRiesgoInherentePorArea(idEstudio, idArea)
    End Function

    ''' <summary>
    ''' Carga los identificadores de estudio y area organizacional
    ''' </summary>
    ''' <param name="idEstudioAmenazaArea">Identificador del estudio - amenaza - area</param>
    Public Function CargarIdentificadoresDeEstudioAndAreaOrganizacional(ByVal idEstudioAmenazaArea As Integer) As DsEstudioAmenazaArea Implements ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndAreaOrganizacional
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ' This starts from the study–threat–area link id and returns the study and area
        ' identifiers in a DsEstudioAmenazaArea.
        Return ins.CargarIdentificadoresDeEstudioAndAreaOrganizacional(idEstudioAmenazaArea)
    End Function

    ''' <summary>
    ''' Consulta la distribución de las amenazas de un area en los rangos de pérdida
    ''' </summary>
    Public Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements ISistemaGestionRiesgosEtapaDos.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ' Same CType conversion as the category distribution: a result of another type fails
        ' at run time with InvalidCastException, and Nothing is returned as Nothing.
        Return CType(ins.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(idEstudio, idArea, idNivel), DsRangoPerdidaEstudio)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un area en un rango de pérdida
    ''' </summary>
    Public Function ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idArea As Integer) As DsEstudioAmenazaArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorRangoPerdidaAndArea
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ' The order is idRango, idNivel, idEstudio, idArea, which differs from the area
        ' distribution query (idEstudio, idArea, idNivel). Every value is Integer, so a swap
        ' compiles and returns the wrong rows.
        Return ins.ConsultarAmenazasPorRangoPerdidaAndArea(idRango, idNivel, idEstudio, idArea)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Riesgo Inherente - Escenario"

    ''' <summary>
''' Consulta el riesgo inherente de los escenarios asociadas a un estudio
''' </summary>
''' <param name="idEstudio">Identificador del estudio</param>
''' <returns>Dataset que contiene la información de las criticidades y las amenazas por escenarios</returns>
    Public Function ConsultarRiesgoInherentePorEscenario(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarRiesgoInherentePorEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        Return ins.ConsultarRiesgoInherentePorEscenario(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta los escenarios de un estudio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarEscenariosPorIdEstudio
        Dim ins As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return ins.ConsultarEscenariosPorIdEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un escenario del estudio
    ''' </summary>
    Public Function ConsultarAmenazasPorEscenario(ByVal idEstudioEscenario As Integer, ByVal actualizarEstado As Boolean) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorEscenario
        Dim ins As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        ' actualizarEstado is forwarded unchanged. A True value asks the gestor to update
        ' state while listing the scenario's threats.
        Return ins.ConsultarAmenazasPorIdEstudioEscenario(idEstudioEscenario, actualizarEstado)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un escenario en una celda del semáforo de riesgo inherente
    ''' </summary>
    Public Function ConsultarAmenazasDeEscenarioPorCeldaSemaforoRI(ByVal idEstudioEscenario As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As DsEstudioAmenaza Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasDeEscenarioPorCeldaSemaforoRI
        Dim ins As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        ' Probability comes before impact after idEstudioEscenario. A swap between the two
        ' compiles and transposes the cell.
        Return ins.ConsultarAmenazasPorIdEstudioEscenarioAndValorProbabilidadAndValorImpacto(idEstudioEscenario, valorProbabilidad, valorImpacto)
    End Function

    ''' <summary>
    ''' Consulta los datos de un escenario de un estudio
    ''' </summary>
    Public Function ConsultarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarDatosEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        Return ins.ConsultarDatosEscenario(idEstudio, idEscenario)
    End Function

    ''' <summary>
    ''' Consulta el riesgo inherente maximo de un escenario
    ''' </summary>
    Public Function ConsultarNivelRiesgoInherentePorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarNivelRiesgoInherentePorEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' This takes both the study and the scenario and returns DsEstudioAmenazaEscenario.
        Return ins.ConsultarNivelRiesgoInherentePorEscenario(idEstudio, idEscenario)
    End Function

    ''' <summary>
    ''' Carga los identificadores de estudio y escenario
    ''' </summary>
    ''' <param name="idEstudioAmenazaEscenario">Identificador del estudio - amenaza - escenario</param>
    Public Function CargarIdentificadoresDeEstudioAndEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' This starts from the study–threat–scenario link id and returns the study and
        ' scenario identifiers in a DsEstudioAmenazaEscenario.
        Return ins.CargarIdentificadoresDeEstudioAndEscenario(idEstudioAmenazaEscenario)
    End Function

    ''' <summary>
    ''' Consulta la relación entre un estudio - amenaza y un estudio - escenario
    ''' </summary>
    Public Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(ByVal IdEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' The study–threat id comes first and the study–scenario id second; both are Integer.
        Return ins.ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(IdEstudioAmenaza, idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Consulta las amenazas de un escenario en un rango de pérdida
    ''' </summary>
    Public Function ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario Implements ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorRangoPerdidaAndEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' The order is idRango, idNivel, idEstudio, idEscenario, which differs from the
        ' scenario distribution query (idEstudio, idEscenario, idNivel). Every value is
        ' Integer, so a swap compiles and returns the wrong rows.
        Return ins.ConsultarAmenazasPorRangoPerdidaAndEscenario(idRango, idNivel, idEstudio, idEscenario)
    End Function

    ''' <summary>
    ''' Consulta la distribución de las amenazas de un escenario en los rangos de pérdida
    ''' </summary>
    Public Function ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal idNivel As Integer) As DsRangoPerdidaEstudio Implements ISistemaGestionRiesgosEtapaDos.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' Same CType conversion to DsRangoPerdidaEstudio as the category and area
        ' distributions; a result of another type fails only at run time.
        Return CType(ins.ConsultarDistribucionAmenazasEnRangosDePerdidaPorEscenario(idEstudio, idEscenario, idNivel), DsRangoPerdidaEstudio)
    End Function
#End Region

#Region "Documentación SGR - Delphy"

    ''' <summary>
    ''' Guarda la información consolidada de delphy
    ''' </summary>
    ''' <param name="delphy">Dataset que contiene los votos de los expertos</param>
    Public Function GuardarDelphy(ByVal delphy As LogicaNegocio.DsDelphy) As Integer Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarDelphy
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        ' The Integer produced by the gestor is returned unchanged; its meaning is set
        ' entirely by GestorPriorizaCategoria.GuardarDelphy.
        Return ins.GuardarDelphy(delphy)
    End Function

    ''' <summary>
    ''' Consulta la información delphy
    ''' </summary>
    ''' <param name="idEstudio">Identificador del Estudio</param>
    ''' <returns>Dataset que contiene los votos de los expertos</returns>
    Public Function ConsultarDelphy(ByVal idEstudio As Integer) As LogicaNegocio.DsDelphy Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarDelphy
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        Return ins.ConsultarDelphy(idEstudio)
    End Function

#End Region

#Region "Documentación SGR - Amenazas - Seleccion de amenazas"

    ''' <summary>
''' Consulta las amenazas verificador que aplican para un estudio
''' </summary>
''' <param name="idEmpresa">Identificador de la empresa</param>
''' <param name="idEstudio">Identificador del estudio</param>
''' <param name="actualizarEstado">Indica si el estado debe ser actualizado</param>
''' <returns>Listado de las amenazas que aplican al estudio</returns>
    Public Function ConsultarAmenazasAndRiesgoInherentePorEstudio(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioAmenaza Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.ConsultarAmenazasAndRiesgoInherentePorEstudio
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' idEmpresa comes before idEstudio here. actualizarEstado is forwarded unchanged, so
        ' with True this listing also updates state.
        Return ins.ConsultarAmenazasAndRiesgoInherentePorEstudio(idEmpresa, idEstudio, actualizarEstado)
    End Function

    ''' <summary>
''' Guarda las amenazas del estudio
''' </summary>
    ''' <param name="dsSeleccionAmenazas">Dataset que contiene las amenazas aplicables o no</param>
    Public Sub GuardarSeleccionAmenazas(ByVal dsSeleccionAmenazas As DsEstudioAmenaza) Implements ISistemaGestionRiesgosEtapaDos.GuardarSeleccionAmenazas
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The whole selection dataset is forwarded, including threats marked as not
        ' applicable. Applicability is decided from the rows themselves.
        ins.GuardarSeleccionAmenazas(dsSeleccionAmenazas)
    End Sub

#End Region

#Region "Documentacion SGR - Amenazas - Alternativas de tratamiento"

    ''' <summary>
    ''' getInstance() with parentheses is the same call as getInstance without them.
    ''' </summary>
    Public Sub GuardarAlternativaTratamientoAmenaza(ByVal dsAlternativaPorAmenaza As LogicaNegocio.DsEstudioAmenazaAlternativa) Implements LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos.GuardarAlternativaTratamientoAmenaza
        Dim ins As GestorEstudioAmenazaAlternativa = GestorEstudioAmenazaAlternativa.getInstance()
        ins.GuardarAlternativaTratamientoAmenaza(dsAlternativaPorAmenaza)
    End Sub

#End Region

#Region "Documentacion SGR - Amenazas - Mensaje"
    ''' <summary>
    ''' Consulta si hay areas organizacionales que no tengan ninguna amenaza relacionada
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarAreasNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean Implements ISistemaGestionRiesgosEtapaDos.ConsultarAreasNoRelacionadasConAmenazas
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance()
        ' The Boolean is the gestor's answer as is. Nothing in this class turns it into a
        ' message, despite the region name.
        Return ins.ConsultarAreasNoRelacionadasConAmenazas(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta si hay escenarios que no tengan ninguna amenaza relacionada
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultarEscenariosNoRelacionadasConAmenazas(ByVal idEstudio As Integer) As Boolean Implements ISistemaGestionRiesgosEtapaDos.ConsultarEscenariosNoRelacionadasConAmenazas
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
        ' The Boolean comes straight from GestorEstudioAmenazaEscenario.
        Return ins.ConsultarEscenariosNoRelacionadasConAmenazas(idEstudio)
    End Function
#End Region

#Region "Documentacion SGR - Estimacion de perdidas"

    ''' <summary>
    ''' Consulta las alternativas de tratamiento de una amenaza para seleccion estimacion de perdidas
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio - amenaza</param>
    Public Function ConsultarAlternativasTratamientoPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaAlternativa Implements ISistemaGestionRiesgosEtapaDos.ConsultarAlternativasTratamientoPorAmenaza
        Dim ins As GestorEstudioAmenazaAlternativa = GestorEstudioAmenazaAlternativa.getInstance
        ' Treatment alternatives are keyed by the study–threat link id, not by study.
        Return ins.ConsultarAlternativasTratamientoPorAmenaza(idEstudioAmenaza)
    End Function

#End Region

    ''' <summary>
    ''' Consulta el rango de impacto de las categorias de riesgo activas
    ''' </summary>
    ''' <param name="idEstudio">Identificador el estudio</param>
    Public Function ConsultarRangoImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria Implements ISistemaGestionRiesgosEtapaDos.ConsultarRangoImpactoDeCategoriasPorEstudio
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        ' The result is the categories dataset (DsEstudioCategoria), not a dedicated range
        ' type.
        Return ins.ConsultarRangoImpactoDeCategoriasPorEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Fija el estado del estudio cuando llegue a la ultima pantalla se seleccion de amenazas
    ''' </summary>
    ''' <param name="idEstudio">Identificador el estudio</param>
    Public Sub FijarEstadoTerminadoDocumentacionAmenazas(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.FijarEstadoTerminadoDocumentacionAmenazas
        Dim ins As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The finished state is set for the study with no check here that its threats are
        ' fully documented. Any precondition lives in the gestor.
        ins.FijarEstadoTerminadoDocumentacionAmenazas(idEstudio)
    End Sub

    ''' <summary>
    ''' Each profile-state update takes only the study id. The five variants go to five
    ''' different gestors (agent, segment, area, category, scenario), so each view's state is
    ''' updated independently.
    ''' </summary>
    Public Sub ActualizarEstadoPerfilRiesgoInherentePorAgente(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.ActualizarEstadoPerfilRiesgoInherentePorAgente
        Dim ins As GestorEstudioAgente = GestorEstudioAgente.getInstance
        ins.ActualizarEstadoPerfilRiesgoInherentePorAgente(idEstudio)
    End Sub

    Public Sub ActualizarEstadoPerfilRiesgoInherentePorSegmento(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.ActualizarEstadoPerfilRiesgoInherentePorSegmento
        Dim ins As GestorEstudioAgenteSegmento = GestorEstudioAgenteSegmento.getInstance
        ins.ActualizarEstadoPerfilRiesgoInherentePorSegmento(idEstudio)
    End Sub

    ''' <summary>
    ''' Consulta la informacion para el reporte de Delphy uno
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultaReporteDelphyUno(ByVal idEstudio As Integer) As DsRangoImpacto Implements ISistemaGestionRiesgosEtapaDos.ConsultaReporteDelphyUno
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        ' Report one is built from ConsultaRangosDeEvaluacion and comes back as
        ' DsRangoImpacto. Report two uses a different gestor call and a different dataset
        ' type.
        Return ins.ConsultaRangosDeEvaluacion(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta la informacion para el reporte de Delphy dos
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Function ConsultaReporteDelphyDos(ByVal idEstudio As Integer) As DsDelphy Implements ISistemaGestionRiesgosEtapaDos.ConsultaReporteDelphyDos
        Dim ins As GestorPriorizaCategoria = GestorPriorizaCategoria.getInstance
        ' Report two is built from ConsultaResultadoDeEvaluacion and comes back as DsDelphy,
        ' the same type that ConsultarDelphy returns.
        Return ins.ConsultaResultadoDeEvaluacion(idEstudio)
    End Function

#Region "Categorias de riesgo - guardar priorizacion "

    Public Function ConsultarCategoriasDeRiesgoSegunPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria Implements ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasDeRiesgoSegunPriorizacion
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return ins.ConsultarCategoriasDeRiesgoSegunPriorizacion(idEstudio)
    End Function

    ''' <summary>
    ''' Unlike ConsultarCategoriasDeRiesgoSegunPriorizacion, this also takes idEmpresa, with the
    ''' study id first and the company id second.
    ''' </summary>
    Public Function ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioCategoria Implements ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return ins.ConsultarCategoriasDeRiesgoSegunPriorizacionPorChurman(idEstudio, idEmpresa)
    End Function

    Public Sub ActualizarEstadoPerfilRIPorArea(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.ActualizarEstadoPerfilRIPorArea
        Dim ins As GestorEstudioAmenazaArea = GestorEstudioAmenazaArea.getInstance
        ins.ActualizarEstadoPerfilRIPorArea(idEstudio)
    End Sub

    Public Sub ActualizarEstadoPerfilRIPorCategoria(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.ActualizarEstadoPerfilRIPorCategoria
        Dim ins As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' The gestor method is named ActualizarEstadoPerfilRICategoria, without "Por".
        ins.ActualizarEstadoPerfilRICategoria(idEstudio)
    End Sub

    Public Sub ActualizarEstadoPerfilRIPorEscenario(ByVal idEstudio As Integer) Implements ISistemaGestionRiesgosEtapaDos.ActualizarEstadoPerfilRIPorEscenario
        Dim ins As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' The gestor method is named ActualizarEstadoPerfilRIEscenario, without "Por".
        ins.ActualizarEstadoPerfilRIEscenario(idEstudio)
    End Sub

    Public Function ConsultarCategoriasDeRiesgoSinRealizarPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria Implements ISistemaGestionRiesgosEtapaDos.ConsultarCategoriasDeRiesgoSinRealizarPriorizacion
        Dim ins As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        Return ins.ConsultarCategoriasDeRiesgoSinRealizarPriorizacion(idEstudio)
    End Function

#End Region

#Region "Areas Organizacionales asociadas a un estudio"

    Public Function ConsultarAreasOrgAsociadasAIdEstudio(ByVal idEstudio As Integer) As DsEstudioArea Implements ISistemaGestionRiesgosEtapaDos.ConsultarAreasOrgAsociadasAIdEstudio
        Dim ins As GestorEstudioArea = GestorEstudioArea.getInstance
        ' This is the second per-study area query on GestorEstudioArea and also returns
        ' DsEstudioArea.
        Return ins.ConsultarAreasOrgAsociadasAIdEstudio(idEstudio)
    End Function

#End Region

#Region "Documentacion SGR - Amenazas - Búsqueda de amenazas"

    ''' <summary>
    ''' The description is forwarded untouched, with no trimming, no empty-string handling and
    ''' no Nothing check in this class.
    ''' </summary>
    Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionVulnerabilidad As String) As DsEstudioAmenazaVulnerabilidad Implements ISistemaGestionRiesgosEtapaDos.ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion
        Dim ins As GestorEstudioAmenazaVulnerabilidad = GestorEstudioAmenazaVulnerabilidad.getInstance
        Return ins.ConsultarVulnerabilidadesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descripcionVulnerabilidad)
    End Function

    Public Function ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idVulnerabilidad As Integer) As DsEstudioAmenazaVulnerabilidad Implements ISistemaGestionRiesgosEtapaDos.ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad
        Dim ins As GestorEstudioAmenazaVulnerabilidad = GestorEstudioAmenazaVulnerabilidad.getInstance
        Return ins.ConsultarVulnerabilidadesAmenazaParaBusquedaPorIdVulnerabilidad(idEstudioAmenaza, idEmpresa, idVulnerabilidad)
    End Function

    Public Function ConsultarAgentesAmenazaParaBusquedaPorIdAgente(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idAgente As Integer) As DsEstudioAmenazaAgente Implements ISistemaGestionRiesgosEtapaDos.ConsultarAgentesAmenazaParaBusquedaPorIdAgente
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        Return ins.ConsultarAgentesAmenazaParaBusquedaPorIdAgente(idEstudioAmenaza, idEmpresa, idAgente)
    End Function

    ''' <summary>
    ''' The description is forwarded untouched, as in the vulnerability search.
    ''' </summary>
    Public Function ConsultarAgentesAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descricpionAgente As String) As DsEstudioAmenazaAgente Implements ISistemaGestionRiesgosEtapaDos.ConsultarAgentesAmenazaParaBusquedaPorDescripcion
        Dim ins As GestorEstudioAmenazaAgente = GestorEstudioAmenazaAgente.getInstance
        Return ins.ConsultarAgentesAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descricpionAgente)
    End Function

    Public Function ConsultarActivoAmenazaParaBusquedaPorIdActivo(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal idActivo As Integer) As DsEstudioAmenazaActivo Implements ISistemaGestionRiesgosEtapaDos.ConsultarActivoAmenazaParaBusquedaPorIdActivo
        Dim ins As GestorEstudioAmenazaActivo = GestorEstudioAmenazaActivo.getInstance
        Return ins.ConsultarActivoAmenazaParaBusquedaPorIdActivo(idEstudioAmenaza, idEmpresa, idActivo)
    End Function

    ''' <summary>
    ''' The description is forwarded untouched, as in the vulnerability and agent searches.
    ''' </summary>
    Public Function ConsultarActivosAmenazaParaBusquedaPorDescripcion(ByVal idEstudioAmenaza As Integer, ByVal idEmpresa As Integer, ByVal descripcionActivo As String) As DsEstudioAmenazaActivo Implements ISistemaGestionRiesgosEtapaDos.ConsultarActivosAmenazaParaBusquedaPorDescripcion
        Dim ins As GestorEstudioAmenazaActivo = GestorEstudioAmenazaActivo.getInstance
        Return ins.ConsultarActivosAmenazaParaBusquedaPorDescripcion(idEstudioAmenaza, idEmpresa, descripcionActivo)
    End Function

#End Region

End Class
