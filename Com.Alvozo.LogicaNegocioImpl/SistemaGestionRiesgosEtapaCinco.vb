#Region "Imports"

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

#End Region

''' <summary>
''' Facade over five gestors: GestorAlcanceDeControles, GestorEstudioAmenazaControl,
''' GestorEstudioAmenaza, GestorEstudioControl and GestorEficiencia. No member catches exceptions,
''' so gestor failures reach the caller. No member checks its arguments, so zero, negative or
''' Nothing values reach the gestor as given. The class has no fields and holds no state between
''' calls.
''' </summary>
Public Class SistemaGestionRiesgosEtapaCinco
    Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco

#Region "Alcance de Controles"

    ''' <summary>
    ''' Consulta los controles del estudio para determinar su alcance en los escenarios evaluados:
    ''' los activos críticos relacionados con las amenazas y los tipos de impacto afectados.
    ''' </summary>
    ''' <param name="idEstudioEscenario">Identificador del estudio riesgos - escenario a consultar.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarAlcanceControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAlcanceControlesPorEscenario

        ' The gestor is fetched through getInstance on every call rather than kept in a field. The
        ' same pattern repeats in every member below.
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        Return gestor.ConsultarAlcanceControlesPorEscenario(idEstudioEscenario)

    End Function

    ''' <summary>
    ''' Consulta los datos de un control, amenaza y escenario para determinar su alcance.
    ''' </summary>
    ''' <param name="idEstudioEscenario">Identificador del estudio riesgos - escenario.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosAmenazaPorControlAndEscenario

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Arguments go in the order idEstudioEscenario, idControl. Both are Integer, so swapping
        ' them compiles but queries other rows.
        Return gestor.ConsultarDatosAmenazaPorControlAndEscenario(idEstudioEscenario, idControl)

    End Function

    ''' <summary>
    ''' Consulta los datos de un control y un escenario para determinar su alcance sobre estado del 
    ''' objetivo de control de seguridad (Evitar, Proteger, Mitigar, Detectar, Regenerar).
    ''' </summary>
    ''' <param name="idEstudioEscenario">Identificador del estudio riesgos escenario.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosObjetivoControlPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosObjetivoControlPorControlAndEscenario

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Same argument order as above: scenario key first, then control. A swap is not caught at
        ' compile time.
        Return gestor.ConsultarDatosObjetivoControlPorControlAndEscenario(idEstudioEscenario, idControl)

    End Function

    ''' <summary>
    ''' Consulta los controles del estudio para determinar su alcance en las areas evaluados:
    ''' los activos críticos relacionados con las amenazas y los tipos de impacto afectados.
    ''' </summary>
    ''' <param name="idEstudioArea">Identificador del estudio area a consultar.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAlcanceControlesPorArea

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' This is the area counterpart of ConsultarAlcanceControlesPorEscenario. Both fill the
        ' same DsAlcanceControles type, so a change to that DataSet affects both screens.
        Return gestor.ConsultarAlcanceControlesPorArea(idEstudioArea)

    End Function

    ''' <summary>
    ''' Consulta los datos de un control, amenaza y area para determinar su alcance.
    ''' </summary>
    ''' <param name="idEstudioArea">Identificador del estudio riesgos - area.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosAmenazaPorControlAndArea

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Arguments go in the order idEstudioArea, idControl. Both are Integer, so swapping them
        ' compiles but queries other rows.
        Return gestor.ConsultarDatosAmenazaPorControlAndArea(idEstudioArea, idControl)

    End Function

    ''' <summary>
    ''' Consulta los datos de un control y un area para determinar su alcance sobre estado del 
    ''' objetivo de control de seguridad (Evitar, Proteger, Mitigar, Detectar, Regenerar).
    ''' </summary>
    ''' <param name="idEstudioArea">Identificador del estudio riesgos area.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosObjetivoControlPorControlAndArea

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Same argument order as above: area key first, then control.
        Return gestor.ConsultarDatosObjetivoControlPorControlAndArea(idEstudioArea, idControl)

    End Function

    ''' <summary>
    ''' Consulta los controles del estudio como función de los escenarios, areas y considerando
    ''' su alcance con respecto a las amenazas y estado del objetivo de control de seguridad.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio a consultar.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarAlcanceControlesPorEstudio(ByVal idEstudio As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAlcanceControlesPorEstudio

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Keyed by idEstudio, not by a study-scenario or study-area key. Passing one of those ids
        ' compiles but queries a different study.
        Return gestor.ConsultarAlcanceControlesPorEstudio(idEstudio)

    End Function

    ''' <summary>
    ''' Consulta todos las amenazas relacionadas con un identificador de estudio e identificador del control.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosAmenazaPorIdEstudioAndIdControl

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' This and the next three queries all take idEstudio first and idControl second. A swap is
        ' not caught at compile time.
        Return gestor.ConsultarDatosAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)

    End Function

    ''' <summary>
    ''' Consulta todos las categorias de riesgo relacionadas con un identificador de estudio e identificador del control.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Same key order as the threat query above. The result is a DsAlcanceControles, like the
        ' other scope queries.
        Return gestor.ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(idEstudio, idControl)

    End Function

    ''' <summary>
    ''' Consulta todos los escenarios relacionados con un identificador de estudio e identificador del control.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio.</param>
    ''' <param name="idControl">Identificador del control.</param>
    ''' <returns>Conjunto de datos con la información solicitada.</returns>
    Public Function ConsultarDatosEscenariosPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosEscenariosPorIdEstudioAndIdControl

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Same key order: study first, then control.
        Return gestor.ConsultarDatosEscenariosPorIdEstudioAndIdControl(idEstudio, idControl)

    End Function

    ''' <summary>
    ''' Consulta todos los objetivos de control relacionados con un identificador de estudio e identificador del control.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosObjetivoControlPorIdEstudioAndIdControl

        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Same key order: study first, then control.
        Return gestor.ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(idEstudio, idControl)

    End Function
#End Region

#Region "Costos de Control"

    ''' <summary>
    ''' Consulta los controles seleccionados para una amenaza del estudio.
    ''' </summary>
    ''' <param name="idEstudioAmenaza">identificador de la amenaza que se relaciona con el control.</param>
    Public Function ConsultarControlesSeleccionadosPorIdEstudioAmenaza(idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesSeleccionadosPorIdEstudioAmenaza
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' The cost screen uses this gestor method to list selected controls. The cost-benefit
        ' report uses ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio, a separate
        ' method, so the two lists are defined independently.
        Return gestor.ConsultarControlesSeleccionadosPorIdEstudioAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Guarda los costos cobros del control.
    ''' </summary>
    ''' <param name="costosControl">datos de costos del control</param>
    Public Sub GuardarCostosControl(costosControl As DsEstudioAmenazaControl) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.GuardarCostosControl
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' The DataSet is handed over as received. This layer makes no Nothing check and does not
        ' call AcceptChanges, so any row state in it is left for the gestor to read.
        gestor.GuardarCostosControl(costosControl)
    End Sub

#End Region

#Region "Selección de controles mediante análisis Costo - Efectividad"

#Region "Datos Generales (Calcular efectividad)"

    ''' <summary>
    ''' Consulta los datos generales para calculo de efectividad de control
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <returns>Conjunto de datos del resultado de la operación DsEstudioAmenaza</returns>
    Public Function ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The key is one study-threat id, not the study id. The result is a DsEstudioAmenaza for
        ' that single threat.
        Return gestor.ConsultarDatosAnalisisAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Guarda los datos generales para cálculo de la efectividad del control
    ''' </summary>
    Public Sub GuardarDatosAnalisisCostoBeneficioDeAmenaza(ByVal datosAnalisis As DsEstudioAmenaza) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.GuardarDatosAnalisisCostoBeneficioDeAmenaza
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The threat analysis DataSet is passed through untouched. Nothing is validated or
        ' committed at this level.
        gestor.GuardarDatosAnalisisCostoBeneficioDeAmenaza(datosAnalisis)
    End Sub

#End Region

#Region "Efectividad"

    ''' <summary>
    ''' Consulta las amenazas que pertenecen a un estudio de riesgos específico 
    ''' que no han sido completadas etapa.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Conjunto de datos del resultado de la operación (DsEstudioAmenaza)</returns>
    Public Function ConsultarAmenazasParaRealizarAnalisiCostoEfectividad(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAmenazasParaRealizarAnalisiCostoEfectividad
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Assigning to the function name sets the return value instead of leaving the method. It
        ' matches Return here only because it is the last statement. Code added after it would
        ' still run before the method returns.
        ConsultarAmenazasParaRealizarAnalisiCostoEfectividad = gestor.ConsultarAmenazasParaRealizarAnalisiCostoEfectividad(idEstudio)
    End Function

    ''' <summary>
    ''' Calcula la efectividad de los contoles relacionados con una amenaza.
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador de la amenza.</param>
    ''' <remarks>Conjunto de datos con la información solicitada.</remarks>
    Public Function CalcularEfectividadDeControlesPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.CalcularEfectividadDeControlesPorAmenaza
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' The effectiveness calculation happens entirely in GestorEstudioAmenazaControl. This
        ' layer adds no rounding, filtering or ordering to the values it returns.
        Return gestor.CalcularEfectividadDeControlesPorAmenaza(idEstudioAmenaza)
    End Function

#End Region

#Region "Beneficio"

    ''' <summary>
    ''' Armado de los datos del control en el flujo alterno Costo-Efectividad
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <returns>Conjunto de datos de estudio amenaza control con los impactos por control</returns>
    Public Function ConsultarControlesParaAnalisisCostoEfectividad(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesParaAnalisisCostoEfectividad
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' The gestor method called here is ArmarDatosDelControl, not a Consultar method, so a
        ' search for the public name will not find the gestor side.
        Dim consultaDatosControl = gestor.ArmarDatosDelControl(idEstudioAmenaza)
        ' CType converts at run time. If the gestor returns an object that is not a
        ' DsEstudioAmenazaControl, the call fails with InvalidCastException. Nothing passes
        ' through as Nothing.
        Return CType(consultaDatosControl, DsEstudioAmenazaControl)
    End Function

#End Region

#Region "Relación"

    ''' <summary>
    ''' Consulta lso identificadores de costo beneficio
    ''' </summary>
    ''' <param name="idEficiencia">Id de la eficiencia</param>
    ''' <returns>Conjunto de datos (DsEficiencia)</returns>
    Public Function ConsultarIdentificadoresDeCostoBeneficio(ByVal idEficiencia As Integer) As DsEficiencia Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarIdentificadoresDeCostoBeneficio
        Dim gestor As GestorEficiencia = GestorEficiencia.getInstance
        ' This is the only member that uses GestorEficiencia. Its key is an efficiency id, not a
        ' study id.
        ConsultarIdentificadoresDeCostoBeneficio = gestor.ConsultarIdentificadoresDeCostoBeneficio(idEficiencia)
    End Function

    ''' <summary>
    ''' Guarda los datos de los factores de relación costo beneficio
    ''' </summary>
    ''' <param name="dsFactorCosto">Factor de control y los 3 tipos de costos</param>
    Public Sub GuardarFactorCostoControl(dsFactorCosto As DsEstudioControl) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.GuardarFactorCostoControl
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ' The factor DataSet is passed through untouched. Nothing is validated or committed at
        ' this level.
        gestor.GuardarFactorCostoControl(dsFactorCosto)
    End Sub

    ''' <summary>
    ''' Consulta la existencia de los factores de costo beneficio
    ''' </summary>
    ''' <param name="idEstudio">Identificador de estudio</param>
    ''' <returns>Conjunto de datos (DsEstudioControl)</returns>
    Public Function ConsultarExistenciaFactorCosto(ByVal idEstudio As Integer) As DsEstudioControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarExistenciaFactorCosto
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ' Existence comes back as a DataSet, not a Boolean. An empty result is not turned into an
        ' error at this level.
        ConsultarExistenciaFactorCosto = gestor.ConsultarExistenciaFactorCosto(idEstudio)
    End Function

#End Region

#End Region

#Region "Helper"

    ''' <summary>
    ''' Consulta los indicadores estudio-control
    ''' </summary>
    ''' <param name="idEstudioControl">Identificador de estudio control</param>
    ''' <returns>Conjunto de datos (DsEstudioControl)</returns>
    Public Function ConsultarIdentificadoresDeEstudioAndControl(ByVal idEstudioControl As Integer) As DsEstudioControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarIdentificadoresDeEstudioAndControl
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ' The key is idEstudioControl, the same key used by ConsultarEspecificacionesDelControl
        ' and by the specifications report.
        ConsultarIdentificadoresDeEstudioAndControl = gestor.ConsultarIdentificadoresDeEstudioAndControl(idEstudioControl)
    End Function

#End Region

#Region "Consultar Controles Lista Atributos - Contrales Previos a Selección - Todas"

    ''' <summary>
    ''' Guarda las especificaciones de un control
    ''' </summary>
    ''' <param name="especificacionesControl">Especificaciones del control que se guardan</param>
    ''' <returns>Resultado de la operación</returns>
    Public Function GuardarEspecificacionesDeControl(especificacionesControl As DsAreaImplantaControl) As Object Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.GuardarEspecificacionesDeControl
        ' The result is typed Object and is returned without conversion. Callers need the gestor's
        ' actual result type to use it.
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        GuardarEspecificacionesDeControl = gestor.GuardarEspecificacionesDeControl(especificacionesControl)
    End Function

#End Region

#Region "Consultar Controles Lista Atributos - Contrales Previos a Selección - Selecionadas"

    ''' <summary>
    ''' consulta los controles relacionados a las áreas de la lista de atributos de un control 
    ''' </summary>
    ''' <param name="idEstudioControl">contiene el identificador del estudio y el identicador del control</param>
    ''' <returns>Conjunto de datos (DsAreaImplantaControl)</returns>
    Public Function ConsultarEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarEspecificacionesDelControl
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Reads the same specification data that GuardarEspecificacionesDeControl writes through
        ' the same gestor.
        ConsultarEspecificacionesDelControl = gestor.ConsultarEspecificacionesDelControl(idEstudioControl)
    End Function

#End Region

#Region "Estados"

    ''' <summary>
    ''' Se actualiza el estatus para la pantalla de Alcance de controles por areas
    ''' </summary>
    ''' <param name="idEstudio">Numero de identificado del estudio</param>
    Public Sub ActualizarEstadoParaAlcanceControlesPorArea(ByVal idEstudio As Integer) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ActualizarEstadoParaAlcanceControlesPorArea
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Takes idEstudio even though the screen is per area. An idEstudioArea passed here
        ' compiles but targets another study.
        gestor.ActualizarEstadoParaAlcanceControlesPorArea(idEstudio)
    End Sub

    ''' <summary>
    ''' Se actualiza el estatus para la pantalla de Alcance de controles por escenarios
    ''' </summary>
    ''' <param name="idEstudio">Numero de identificado del estudio</param>
    Public Sub ActualizarEstadoParaAlcanceControlesPorEscenario(ByVal idEstudio As Integer) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ActualizarEstadoParaAlcanceControlesPorEscenario
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Takes idEstudio even though the screen is per scenario. An idEstudioEscenario passed
        ' here compiles but targets another study.
        gestor.ActualizarEstadoParaAlcanceControlesPorEscenario(idEstudio)
    End Sub

    ''' <summary>
    ''' Se actualiza el estatus para la pantalla de Alcance de controles por estudio
    ''' </summary>
    ''' <param name="idEstudio">Numero de identificado del estudio</param>
    Public Sub ActualizarEstadoParaAlcanceControlesPorEstudio(ByVal idEstudio As Integer) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ActualizarEstadoParaAlcanceControlesPorEstudio
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' Like the area and scenario updates, this goes through GestorAlcanceDeControles with only
        ' the study id.
        gestor.ActualizarEstadoParaAlcanceControlesPorEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Se actualiza el estado para la pantalla de seleccion de controles por costo/beneficio
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Sub ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio(idEstudio As Integer) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio
        ' Status for the cost-benefit screen is set through GestorAlcanceDeControles, not through
        ' the cost or threat gestors.
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        gestor.ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Se actualiza el estado para la pantalla de seleccion de controles por costo/efectividad
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    Public Sub ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio(idEstudio As Integer) Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio
        ' Status for the cost-effectiveness screen also goes through GestorAlcanceDeControles.
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        gestor.ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Se consultan los datos del alcance de controles para una estudio considerando cambio de estados 
    ''' en las distintas pantallas
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="actualizarEstado">Se actualiza el estado de acuerdo a las pantallas cuando es true</param>
    ''' <returns>Conjunto de datos (DsAlcanceControles)</returns>
    Public Function ConsultarControlesDeEstudioManejoDeEstados(idEstudio As Integer, actualizarEstado As Boolean) As DsAlcanceControles Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesDeEstudioManejoDeEstados
        ' actualizarEstado is forwarded unchanged. This facade updates no status itself, whether
        ' the flag is True or False.
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        Return gestor.ConsultarControlesDeEstudioManejoDeEstados(idEstudio, actualizarEstado)
    End Function

#End Region

#Region "Factores de Costo de Control"

    ''' <summary>
    ''' Consulta los controles para n estudio-amenza ordenado por su factor de costo
    ''' </summary>
    ''' <param name="idEstudioAmenaza"> Identificador de estudio amenaza</param>
    ''' <returns>Conjunto de datos (DsEstudioAmenazaControl)</returns>
    ''' <remarks>Los controles vienen ordenados empezando por el menor factor de costo </remarks>
    Public Function ConsultarControlesPorIdEstudioAmenazaParaFactorCosto(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesPorIdEstudioAmenazaParaFactorCosto
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' The ordering by cost factor is produced by the gestor. This call does not sort again.
        ConsultarControlesPorIdEstudioAmenazaParaFactorCosto = gestor.ConsultarControlesPorIdEstudioAmenazaParaFactorCosto(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Consulta solo los controles de un estudio con su valor de factor
    ''' </summary>
    ''' <param name="idEstudio">Identificador de estudio</param>
    ''' <returns>Conjunto de datos (DsEstudioControl)</returns>
    Public Function ConsultarControlesAndFactorDeCostoPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesAndFactorDeCostoPorEstudio
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ' This differs from ConsultarFactoresDeCostoDeControlesPorEstudio below only in which
        ' gestor method it calls. The rows each returns are decided there.
        ConsultarControlesAndFactorDeCostoPorEstudio = gestor.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta el valor total de los activos para una amenaza en evaluación y un control implantado
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <param name="idControl">Identificador del control</param>
    ''' <returns>Conjunto de datos (DsEstudioAmenaza)</returns>
    Public Function ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl
        ' This query lives in GestorEstudioControl even though it returns a DsEstudioAmenaza. Look
        ' for it there, not in GestorEstudioAmenaza.
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl = gestor.ConsultarTotalActivosDEAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)
    End Function

    ''' <summary>
    ''' Consulta todos los controles de un estudio con su factor de costo
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Conjunto de datos (DsEstudioControl)</returns>
    Public Function ConsultarFactoresDeCostoDeControlesPorEstudio(ByVal idEstudio As Integer) As DsEstudioControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarFactoresDeCostoDeControlesPorEstudio
        Dim gestor As GestorEstudioControl = GestorEstudioControl.getInstance
        ' Same gestor and key as ConsultarControlesAndFactorDeCostoPorEstudio, but a different
        ' gestor method. Keep the two apart when changing either one.
        ConsultarFactoresDeCostoDeControlesPorEstudio = gestor.ConsultarFactoresDeCostoDeControlesPorEstudio(idEstudio)
    End Function

#End Region

#Region "Reporte de Resultados"

#Region "Reporte Análisis Costo - Beneficio"

    ''' <summary>
    ''' Consulta las amenazas que pertenecen a un estudio de riesgos específico 
    ''' que han sido completados en su etapa.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio.</param>
    ''' <returns>Conjunto de datos del resultado de la operación (DsEstudioAmenaza)</returns>
    Public Function ConsultarAmenazasParaRealizarAnalisisCostoBeneficio(ByVal idEstudio As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAmenazasParaRealizarAnalisisCostoBeneficio
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The public name says RealizarAnalisisCostoBeneficio, but the gestor method is
        ' ConsultarAmenazasParaAnalisisCostoBeneficio. Renaming either one means updating both
        ' names by hand.
        ConsultarAmenazasParaRealizarAnalisisCostoBeneficio = gestor.ConsultarAmenazasParaAnalisisCostoBeneficio(idEstudio)
    End Function

    ''' <summary>
    ''' Consulta los datos de control seleccionado para una amenaza
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <returns>Conjunto de datos DsEstudioAmenazaControl</returns>
    Public Function ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        ' Separate from ConsultarControlesSeleccionadosPorIdEstudioAmenaza, although both take the
        ' same idEstudioAmenaza key.
        ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio = gestor.ConsultarControlesSeleccionadosPorAmenazaAnalisisCostoBeneficio(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Consulta los datos del resumen de la amenaza y sus activos
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenza</param>
    ''' <returns>Conjunto de datos DsEstudioAmenaza</returns>
    Public Function ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Keyed by idEstudioAmenaza, not idEstudio. The graph data covers one threat per call.
        ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio = gestor.ConsultarAmenazasParaReporteGraficaAnalisiCostoBeneficio(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Consulta la relación del costo de control vs valor total de los activos
    ''' </summary>
    ''' <param name="idEstudioAmenaza">Identificador del estudio amenaza</param>
    ''' <returns>Conjunto de datos (DsEstudioAmenaza)</returns>
    Public Function ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenaza Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Keyed by idEstudioAmenaza. The ratio of control cost to total asset value is taken from
        ' the gestor as returned, with no conversion here.
        ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza = gestor.ConsultarRelacionCostoControlesValorTotalActivosPorAmenaza(idEstudioAmenaza)
    End Function

#End Region

#Region "Reporte Áreas de Implantación"

    ''' <summary>
    ''' Consulta los datos para el reporte de especificaciones de control
    ''' </summary>
    ''' <param name="idEstudioControl">Identificador estudio control</param>
    ''' <returns>Conjunto de datos (DsAreaImplantaControl)</returns>
    Public Function ConsultarDatosParaReporteEspecificacionesPorControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl Implements SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCinco.ConsultarDatosParaReporteEspecificacionesPorControl
        Dim gestor As GestorAlcanceDeControles = GestorAlcanceDeControles.getInstance
        ' The report reads ReporteEspecificacionesDelControl, which is a different gestor method
        ' from the ConsultarEspecificacionesDelControl used by the screen. A change to one query
        ' does not change the other.
        ConsultarDatosParaReporteEspecificacionesPorControl = gestor.ReporteEspecificacionesDelControl(idEstudioControl)
    End Function

#End Region

#End Region
End Class
