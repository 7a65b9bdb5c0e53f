' Implements the stage-four risk-management business interface as a pass-through layer. Each
' public member gets a manager object from one of the Gestor classes through that class's Shared
' getInstance accessor, hands its arguments on unchanged, and returns whatever the manager
' returns. The class has no fields, so nothing is cached or shared between calls; any state lives
' in the managers. No member validates, catches or converts anything, so Nothing datasets, zero or
' negative ids and manager exceptions all reach callers as they are. Several members call a
' manager method with a different name, or on a manager other than the one their own name
' suggests, so look up the implementation by the called name.
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

''' <summary>
''' Each Implements clause binds a public method to the interface member it names, so the binding is
''' explicit rather than by method name. A change to any signature must match the interface exactly,
''' while the regions only group code and have no effect on binding.
''' </summary>
Public Class SistemaGestionRiesgosEtapaCuatro
    Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro

#Region "Metodos Etapa Tres"

#Region "Frecuencia de Aplicación del Control"
    ''' <summary>
    ''' Reads the frequency-of-application records for one company. The company id reaches the
    ''' manager as given, with no range check, so a 0 or negative id is left to the manager to
    ''' handle.
    ''' </summary>
    Public Function ConsultarFrecuenciaAplicacionControlPorEmpresa(ByVal IdEmpresa As Integer) As Com.Alvozo.LogicaNegocio.DsFrecuenciaAplicacionControl Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarFrecuenciaAplicacionControlPorEmpresa
        ' The unqualified Gestor type names resolve through the Imports at the top. The manager is
        ' fetched on every call instead of being kept in a field, and every member below follows
        ' the same pattern.
        Dim gestor As GestorFrecuenciaAplicacionControl = GestorFrecuenciaAplicacionControl.getInstance()
        Return gestor.ConsultarFrecuenciaAplicacionControlPorEmpresa(IdEmpresa)
    End Function

    ''' <summary>
    ''' Deletes by record id. As a Sub it returns nothing, so a caller learns of a failed delete
    ''' only through an exception from the manager, because nothing in this class catches one.
    ''' </summary>
    Public Sub EliminarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarFrecuenciaAplicacion
        Dim gestor As GestorFrecuenciaAplicacionControl = GestorFrecuenciaAplicacionControl.getInstance()
        gestor.EliminarFrecuenciaAplicacion(idFrecuenciaAplicacion)
    End Sub

    Public Function CargarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer) As Com.Alvozo.LogicaNegocio.DsFrecuenciaAplicacionControl Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarFrecuenciaAplicacion
        Dim gestor As GestorFrecuenciaAplicacionControl = GestorFrecuenciaAplicacionControl.getInstance()
        ' The interface name here is Cargar, but the manager method called is
        ' ConsultarFrecuenciaAplicacionControl. Unlike the per-company query above, it is keyed by
        ' the frequency record's own id, and passing a company id here would compile without
        ' complaint.
        Return gestor.ConsultarFrecuenciaAplicacionControl(idFrecuenciaAplicacion)
    End Function

    ''' <summary>
    ''' The dataset instance goes straight to GuardarFrecuenciaAplicacionControl. There is no
    ''' Nothing check here, so a missing dataset fails, if at all, inside the manager.
    ''' </summary>
    Public Sub GuardarFrecuenciaAplicacion(ByVal frecuenciaAplicacion As Com.Alvozo.LogicaNegocio.DsFrecuenciaAplicacionControl) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarFrecuenciaAplicacion
        Dim gestor As GestorFrecuenciaAplicacionControl = GestorFrecuenciaAplicacionControl.getInstance()
        gestor.GuardarFrecuenciaAplicacionControl(frecuenciaAplicacion)
    End Sub

#End Region
#Region "Estudio Amenaza Control"
    ''' <summary>
    ''' Returns the control relations for one threat study. The same manager also serves the
    ''' stage-four variants further down, which add a company id, a description search term or a
    ''' control id to this key.
    ''' </summary>
    Public Function ConsultarControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaControl Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesPorIdEstudioAmenaza
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Return gestor.ConsultarControlesPorIdEstudioAmenaza(idEstudioAmenaza)
    End Function
#End Region
#Region "Eficiencia"
    ''' <summary>
    ''' Takes no filter argument and returns the typed TblCostoDataTable rather than a whole
    ''' DsEficiencia dataset, so any filtering happens in the manager.
    ''' ConsultarRelacionBeneficioCosto, on the same manager, later takes an idBeneficio and an
    ''' idCosto.
    ''' </summary>
    Public Function ConsultarCostoControles() As Com.Alvozo.LogicaNegocio.DsEficiencia.TblCostoDataTable Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarCostoControles
        Dim gestor As GestorEficiencia = GestorEficiencia.getInstance()
        Return gestor.ConsultarCostoControles()
    End Function

    ''' <summary>
    ''' Same shape as the cost query: a typed table of DsEficiencia with no arguments, fetched from
    ''' GestorEficiencia.
    ''' </summary>
    Public Function ConsultarBeneficioControles() As Com.Alvozo.LogicaNegocio.DsEficiencia.TblBeneficioDataTable Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarBeneficioControles
        Dim gestor As GestorEficiencia = GestorEficiencia.getInstance()
        Return gestor.ConsultarBeneficioControles()
    End Function
#End Region

#End Region

#Region "Metodos Etapa Cuatro"

#Region "Relacion Amenazas "
    ''' <summary>
    ''' Adds a company id to the threat-study lookup. Both Integer parameters are forwarded in
    ''' declaration order, company first, so swapping them at a call site still compiles and
    ''' silently asks for a different pair.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenaza(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaControl Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesDeEmpresaAndEstudioAmenaza
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Return gestor.ConsultarControlesDeEmpresaAndEstudioAmenaza(idEmpresa, idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' This is the only member here that uses GestorEvalProteccionOfrecida. The
    ''' DsEvaluacionProteccionOfrecida dataset is passed as the same instance, and no value comes
    ''' back.
    ''' </summary>
    Public Sub GuardarProteccionOfrecidaAmenaza(ByVal dsEvaluacionAmenaza As Com.Alvozo.LogicaNegocio.DsEvaluacionProteccionOfrecida) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarProteccionOfrecidaAmenaza
        Dim gestor As GestorEvalProteccionOfrecida = GestorEvalProteccionOfrecida.getInstance()
        gestor.GuardarProteccionOfrecidaAmenaza(dsEvaluacionAmenaza)
    End Sub

    ''' <summary>
    ''' The key is the id of one threat-control relation, not of a threat study. Passing an
    ''' idEstudioAmenaza here compiles, because both are Integers, but asks the manager for a
    ''' different key.
    ''' </summary>
    Public Function ConsultarControlPorIdEstudioAmenazaControl(ByVal idEstudioAmenazaControl As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaControl Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlPorIdEstudioAmenazaControl
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Return gestor.ConsultarControlPorIdEstudioAmenazaControl(idEstudioAmenazaControl)
    End Function

    Public Sub GuardarRelacionAmenazaControl(ByVal estudioAmenazaControl As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaControl) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarRelacionAmenazaControl
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        ' Forwards to GuardarEstudioAmenazaControl; no manager method named
        ' GuardarRelacionAmenazaControl is called.
        gestor.GuardarEstudioAmenazaControl(estudioAmenazaControl)
    End Sub
#End Region

#Region "Metodos Generales de Amenaza paso 4"
    ''' <summary>
    ''' Implemented on GestorEstudioAmenazaEscenario. The similarly named
    ''' ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion further down goes to GestorEstudioEscenario
    ''' instead, although both return DsEstudioAmenazaEscenario.
    ''' </summary>
    Public Function ConsultarAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaEscenario Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasPorEscenarioConSeleccion
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
        Return gestor.ConsultarAmenazasPorEscenarioConSeleccion(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Any condition on which threats are returned for the study is applied in the manager, because
    ''' this layer adds none of its own.
    ''' </summary>
    Public Function ConsultarAmenazasPorIdEstudioQuePasanACuatro(ByVal idEstudio As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasPorIdEstudioQuePasanACuatro
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance()
        Return gestor.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)
    End Function

    ''' <summary>
    ''' Sent to GestorEstudioAmenaza, not GestorEstudioAmenazaControl, even though it carries a
    ''' DsEstudioAmenazaControl. The id and the dataset travel as separate arguments and are not
    ''' cross-checked against each other here.
    ''' </summary>
    Public Sub GuardarNoHayControl(ByVal idEstudioAmenaza As Integer, ByVal estudioAmenazaControl As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaControl) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarNoHayControl
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance()
        gestor.GuardarNoHayControl(idEstudioAmenaza, estudioAmenazaControl)
    End Sub

    ''' <summary>
    ''' Takes the threat id first and the scenario id second.
    ''' ConsultarObservacionesParaPlanMejoramiento and
    ''' ContarProteccionExistenteEnEstudioAmenazaEscenario use the same order on the same manager.
    ''' </summary>
    Public Function ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Com.Alvozo.LogicaNegocio.DsEstudioAmenazaEscenario Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEvaluacionAmenaza
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance()
        Return gestor.ConsultarEvaluacionAmenaza(idEstudioAmenaza, idEstudioEscenario)
    End Function

#End Region

#Region "Accion Tratamineto"

    Public Function CargarAccionTratamiento(ByVal idAccionTratamiento As Integer) As Com.Alvozo.LogicaNegocio.DsAccionTratamiento Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' Calls the manager's ConsultarAccionTratamiento. Cargar is the name only at this
        ' interface level.
        Return gestor.ConsultarAccionTratamiento(idAccionTratamiento)
    End Function

    ''' <summary>
    ''' Deletes one treatment action through GestorAccionTratamiento. Removing its links to reason
    ''' records is a separate call, EliminarRelacionConMotivoEstadoRecomendacion on GestorMotivo,
    ''' which this method does not make.
    ''' </summary>
    Public Sub EliminarAccionTratamiento(ByVal idAccionTratamiento As Integer) Implements Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        gestor.EliminarAccionTratamiento(idAccionTratamiento)
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' From here on types are written as Alvozo.LogicaNegocio or LogicaNegocio instead of
    ''' Com.Alvozo.LogicaNegocio. Inside Namespace Com.Alvozo.LogicaNegocioImpl these short
    ''' forms bind through the enclosing Com.Alvozo namespace. A new import or namespace using
    ''' either name could change what they bind to.
    ''' </summary>
    Public Function ConsultarAreasAsociadasAIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As Alvozo.LogicaNegocio.DsEscenarioArea Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAreasAsociadasAIdEstudioEscenario
        ' GestorEscenarioArea also serves the next method, which takes an idEscenarioArea rather
        ' than the idEstudioEscenario used here.
        Dim gestor As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        Return gestor.ConsultarAreasAsociadasAIdEstudioEscenario(idEstudioEscenario)
    End Function


    ''' <summary>
    ''' Returns DsControl rather than a relation dataset, and is keyed by the area-in-scenario id.
    ''' </summary>
    Public Function ConsultarControlesRelacionadosConAreas(ByVal idEscenarioArea As Integer) As Alvozo.LogicaNegocio.DsControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesRelacionadosConAreas
        Dim gestor As GestorEscenarioArea = GestorEscenarioArea.getInstance()
        Return gestor.ConsultarControlesRelacionadosConAreas(idEscenarioArea)
    End Function
    ''' <summary>
    ''' The objective-side counterpart of the area lookups. GestorEscenarioObjetivoEstudio serves
    ''' both this method and ConsultarControlesRelacionadosConObjetivos.
    ''' </summary>
    Public Function ConsultarPEyRRDeObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEscenarioObjetivoEstudio Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarPEyRRDeObjetivosPorIdEstudioEscenario
        ' getInstance appears without parentheses from here on in many members. Visual Basic
        ' treats that as the same parameterless call as getInstance().
        Dim gestor As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        Return gestor.ConsultarPEyRRDeObjetivosPorIdEstudioEscenario(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' Keyed by idEscenarioObjetivoEstudio. It returns DsControl like the area variant, so both
    ''' results share one dataset type.
    ''' </summary>
    Public Function ConsultarControlesRelacionadosConObjetivos(ByVal idEscenarioObjetivoEstudio As Integer) As LogicaNegocio.DsControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesRelacionadosConObjetivos
        Dim gestor As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        Return gestor.ConsultarControlesRelacionadosConObjetivos(idEscenarioObjetivoEstudio)
    End Function

    ''' <summary>
    ''' This PEyRR query lives on GestorEstudioEscenario, not on the GestorEstudioAmenazaEscenario
    ''' used by ConsultarAmenazasPorEscenarioConSeleccion.
    ''' </summary>
    Public Function ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion
        Dim gestor As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return gestor.ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(idEstudioEscenario)
    End Function

    ''' <summary>
    ''' The key is a threat-in-scenario id (idEstudioAmenazaEscenario), not a category or study id.
    ''' </summary>
    Public Function ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(ByVal idEstudioAmenazaEscenario As Integer) As LogicaNegocio.DsCategoriaRiesgo Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario
        Dim gestor As GestorEscenarioCategoria = GestorEscenarioCategoria.getInstance
        Return gestor.ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(idEstudioAmenazaEscenario)
    End Function

    ''' <summary>
    ''' Same key as the category lookup above, but a different manager,
    ''' GestorEstudioEscenarioAmenazaControl, and a DsControl result.
    ''' </summary>
    Public Function ConsultarControlesRelacionadosConUnaAmenazaYEscenario(ByVal idEstudioAmenazaEscenario As Integer) As LogicaNegocio.DsControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesRelacionadosConUnaAmenazaYEscenario
        Dim gestor As GestorEstudioEscenarioAmenazaControl = GestorEstudioEscenarioAmenazaControl.getInstance
        Return gestor.ConsultarControlesRelacionadosConUnaAmenazaYEscenario(idEstudioAmenazaEscenario)
    End Function

    ''' <summary>
    ''' The benefit id comes first and the cost id second. Reversing the two Integers compiles and
    ''' asks the manager for a different pair.
    ''' </summary>
    Public Function ConsultarRelacionBeneficioCosto(ByVal idBeneficio As Integer, ByVal idCosto As Integer) As LogicaNegocio.DsEficiencia Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarRelacionBeneficioCosto
        Dim gestor As GestorEficiencia = GestorEficiencia.getInstance
        Return gestor.ConsultarRelacionBeneficioCosto(idBeneficio, idCosto)
    End Function

    ''' <summary>
    ''' The second parameter is named idEscenario, not idEstudioEscenario. It is forwarded
    ''' unchanged, so the caller must supply whichever id the manager method expects.
    ''' </summary>
    Public Function ConsultarControlesEscenarioPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idEscenario As Integer) As LogicaNegocio.DsEstudioEscenarioAmenazaControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesEscenarioPorIdEstudioAmenaza
        Dim gestor As GestorEstudioEscenarioAmenazaControl = GestorEstudioEscenarioAmenazaControl.getInstance
        Return gestor.ConsultarControlesEscenarioPorIdEstudioAmenaza(idEstudioAmenaza, idEscenario)
    End Function

    ' GESTIONAR ESTUDIO ESCENARIO
    Public Sub GuardarOpinionDiseñador(ByVal estudioEscenario As LogicaNegocio.DsEstudioEscenario) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarOpinionDiseñador
        ' Saves through GestorEstudioEscenario. ConsultarEscenariosOpinionDiseñadorPorIdEstudio
        ' near the end reads from the same manager.
        Dim gestor As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        gestor.GuardarOpinionDiseñador(estudioEscenario)
    End Sub
    ''' <summary>
    ''' The actualizarEstado flag is only forwarded, never read in this class, so its effect is
    ''' decided in GestorEstudioAmenaza. Every other member here with that flag passes it through
    ''' the same way.
    ''' </summary>
    Public Function ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(ByVal idEstudioCategoria As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance()
        Return gestor.ConsultarSAPEdeAmenazasAgrupadoPorIdCategoriaRiesgo(idEstudioCategoria, actualizarEstado)
    End Function

    Public Function ConsultarAmenazasConPEMayorDeUno(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasConPEMayorDeUno
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Calls ConsultarAmenazasConPEMayorDeUnoPorIdEstudio. Whatever selection the name
        ' describes is done inside the manager, not here.
        Return gestor.ConsultarAmenazasConPEMayorDeUnoPorIdEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' The two Integer values pick one cell, riesgo inherente first and proteccion second. For
    ''' example, (7, 3, 2) asks for category 7 with riesgo inherente 3 and proteccion 2, while (7,
    ''' 2, 3) compiles equally and asks for the mirrored cell.
    ''' </summary>
    Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(ByVal idEstudioCategoria As Integer, ByVal valorRiesgoInherente As Integer, ByVal valorProteccion As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarAmenazasDeCategoriaPorCeldaSemaforoSAPE(idEstudioCategoria, valorRiesgoInherente, valorProteccion)
    End Function

    ''' <summary>
    ''' Despite the existence wording, this returns the dataset rather than a Boolean, so the caller
    ''' decides from its contents. tipoPlan is forwarded as a bare Integer with no check here.
    ''' </summary>
    Public Function ConsultarExistenciaPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As LogicaNegocio.DsPlanMejoramientoGeneral Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarExistenciaPlanMejoramientoGeneral
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarExistenciaPlanMejoramientoGeneral(idEstudio, tipoPlan)
    End Function

    ''' <summary>
    ''' Returns Object: whatever the manager returns is passed on without inspection or conversion,
    ''' so any cast is the caller's job.
    ''' </summary>
    Public Function GuardarPlanMejoramientoGeneral(ByVal planMejoramientoGeneral As LogicaNegocio.DsPlanMejoramientoGeneral) As Object Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarPlanMejoramientoGeneral
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.GuardarPlanMejoramientoGeneral(planMejoramientoGeneral)
    End Function

    ''' <summary>
    ''' The general plan id comes first and the study id second, the reverse of
    ''' ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza. With study 12 and general plan 5,
    ''' this call takes (5, 12) while that one takes (12, 5).
    ''' </summary>
    Public Function ConsultarExistenciaPlanMejoramientoAmenaza(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer) As LogicaNegocio.DsPlanMejoramientoAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarExistenciaPlanMejoramientoAmenaza
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarExistenciaPlanMejoramientoAmenaza(idPlanMejoramientoGeneral, idEstudio)
    End Function

    ''' <summary>
    ''' A Sub, so nothing comes back. The plan-threat dataset is handed over as the same instance.
    ''' </summary>
    Public Sub GuardarPlanMejoramientoAmenaza(ByVal planMejoramientoAmenaza As LogicaNegocio.DsPlanMejoramientoAmenaza) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarPlanMejoramientoAmenaza
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        gestor.GuardarPlanMejoramientoAmenaza(planMejoramientoAmenaza)
    End Sub

    Public Function ConsultarAmenazasQueRequierenManejoRiesgo(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasQueRequierenManejoRiesgo
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        ' Calls ConsultarAmenazasQueRequierenPlanManejoRiesgo and is keyed by a general
        ' improvement plan id, not a study id. The PlanearSeguimiento variant further down takes
        ' the same two arguments but calls a separate manager method.
        Return gestor.ConsultarAmenazasQueRequierenPlanManejoRiesgo(idPlanMejoramientoGeneral, actualizarEstado)
    End Function

    Public Function ConsultarEscenariosAsociadosAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosAsociadosAmenaza
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' Forwards to ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza; the shorter name
        ' belongs only to this interface.
        Return gestor.ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(idEstudioAmenaza)
    End Function
    ''' <summary>
    ''' Same key and manager as the previous lookup. Any narrowing to particular scenarios is done
    ''' entirely by the manager method it names.
    ''' </summary>
    Public Function ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        Return gestor.ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Threat id first, scenario id second, as in ConsultarEvaluacionAmenaza on the same manager.
    ''' </summary>
    Public Function ConsultarObservacionesParaPlanMejoramiento(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsEstudioAmenazaEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarObservacionesParaPlanMejoramiento
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        Return gestor.ConsultarObservacionesParaPlanMejoramiento(idEstudioAmenaza, idEstudioEscenario)
    End Function
    ''' <summary>
    ''' Keyed by a plan-threat id, it returns DsPlanMejoramientoAmenaza, the same type
    ''' GuardarEfectividadYEstadoRiesgo accepts.
    ''' </summary>
    Public Function ConsultarAmenazaEnEjecutarSeguimiento(ByVal idPlanMejoramientoAmenaza As Integer) As LogicaNegocio.DsPlanMejoramientoAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazaEnEjecutarSeguimiento
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazaEnEjecutarSeguimiento(idPlanMejoramientoAmenaza)
    End Function

    ''' <summary>
    ''' Lists the actions under one plan-threat entry. The per-general-plan and per-study lists are
    ''' separate calls on the same manager.
    ''' </summary>
    Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As LogicaNegocio.DsAccionTratamiento Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.ConsultarAccionesTratamientoPorIdPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
    End Function
    ' GRABA LA MANEJABILIDAD 
    Public Sub GuardarManejabilidadRiesgoDeAmenaza(ByVal dsManejabilidadRiesgo As LogicaNegocio.DsPlanMejoramientoAmenaza) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarManejabilidadRiesgoDeAmenaza
        ' Routed to GestorAccionTratamiento although the argument is a DsPlanMejoramientoAmenaza.
        ' GuardarEfectividadYEstadoRiesgo takes the same dataset type but goes to
        ' GestorPlanManejoRiesgo.
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        gestor.GuardarManejabilidadRiesgoDeAmenaza(dsManejabilidadRiesgo)
    End Sub

    ''' <summary>
    ''' No value is returned, so a failed save surfaces only as an exception propagating from
    ''' GestorPlanManejoRiesgo.
    ''' </summary>
    Public Sub GuardarEfectividadYEstadoRiesgo(ByVal planMejoramientoAmenaza As LogicaNegocio.DsPlanMejoramientoAmenaza) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarEfectividadYEstadoRiesgo
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        gestor.GuardarEfectividadYEstadoRiesgo(planMejoramientoAmenaza)
    End Sub

    ''' <summary>
    ''' Keyed by the same action id as CargarAccionTratamiento, but it reaches a different manager
    ''' method, so the two calls are not interchangeable.
    ''' </summary>
    Public Function ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As LogicaNegocio.DsAccionTratamiento Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)
    End Function

    ''' <summary>
    ''' The dataset form of a state change. GuardarEstadoAccionTratamiento below takes two ids
    ''' instead of a dataset.
    ''' </summary>
    Public Sub GuardarComentarioYEstadoAT(ByVal accionTratamiento As LogicaNegocio.DsAccionTratamiento) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarComentarioYEstadoAT
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        gestor.GuardarComentarioYEstadoAT(accionTratamiento)
    End Sub


    'INICIO NUEVOS METODOS GESTOR SGR
    Public Function ConsultarDatosPlanMejoramientoAmenaza(ByVal idPlanMejoramientoAmenaza As Integer) As LogicaNegocio.DsPlanMejoramientoAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarDatosPlanMejoramientoAmenaza
        ' Uses the same key type as ConsultarAmenazaEnEjecutarSeguimiento and the same manager,
        ' but calls ConsultarDatosPlanMejoramientoAmenaza.
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarDatosPlanMejoramientoAmenaza(idPlanMejoramientoAmenaza)
    End Function


    ''' <summary>
    ''' tipoPlan goes first and the dataset second, and the Object result comes back from the
    ''' manager unchanged. ConsultarExistenciaPlanMejoramientoGeneral also takes a tipoPlan, but as
    ''' its second argument.
    ''' </summary>
    Public Function GuardarAccionTratamiento(ByVal tipoPlan As Integer, ByVal accionTratamiento As Alvozo.LogicaNegocio.DsAccionTratamiento) As Object Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        Return gestor.GuardarAccionTratamiento(tipoPlan, accionTratamiento)
    End Function

    ''' <summary>
    ''' Reading an action's reasons goes through GestorAccionTratamiento. Saving the selection and
    ''' the single-reason load, save and delete go through GestorMotivo.
    ''' </summary>
    Public Function ConsultarMotivosPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer) As Alvozo.LogicaNegocio.DsMotivoEstadoRecomendacion Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarMotivosPorIdAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        Return gestor.ConsultarMotivosPorIdAccionTratamiento(idAccionTratamiento)
    End Function

    ''' <summary>
    ''' The reason dataset is passed to GestorMotivo as the same instance, and nothing is returned.
    ''' </summary>
    Public Sub GuardarSeleccionMotivos(ByVal dsMotivo As Alvozo.LogicaNegocio.DsMotivoEstadoRecomendacion) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarSeleccionMotivos
        Dim gestor As GestorMotivo = GestorMotivo.getInstance()
        gestor.GuardarSeleccionMotivos(dsMotivo)
    End Sub

    ''' <summary>
    ''' The action id comes first and the state id second. For action 40 moved to state 2 the call
    ''' is (40, 2); writing (2, 40) compiles and targets action 2 with state 40.
    ''' </summary>
    Public Sub GuardarEstadoAccionTratamiento(ByVal idAccionTratamiento As Integer, ByVal idEstadoAccion As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarEstadoAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        gestor.GuardarEstadoAccionTratamiento(idAccionTratamiento, idEstadoAccion)
    End Sub

    Public Function ConsultarAccionesTratamientoPorEstudio(ByVal idEstudio As Integer) As Alvozo.LogicaNegocio.DsAccionTratamiento Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorEstudio
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' A study-wide list of actions; this layer adds no filter by plan.
        Return gestor.ConsultarAccionesTratamientoPorEstudio(idEstudio)
    End Function

    Public Function CargarMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) As Alvozo.LogicaNegocio.DsMotivoEstadoRecomendacion Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarMotivoEstadoRecomendacion
        Dim gestor As GestorMotivo = GestorMotivo.getInstance
        ' The manager method is ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion.
        ' Visual Basic names are case-insensitive, so its lower-case "id" does not affect binding.
        Return gestor.ConsultarMotivoEstadoRecomendacionPoridMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
    End Function

    Public Sub GuardarMotivoEstadoRecomendacion(ByVal motivo As Alvozo.LogicaNegocio.DsMotivoEstadoRecomendacion) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarMotivoEstadoRecomendacion
        Dim gestor As GestorMotivo = GestorMotivo.getInstance
        ' The reason dataset is saved through GestorMotivo with no return value.
        gestor.GuardarMotivoEstadoRecomendacion(motivo)
    End Sub

    ''' <summary>
    ''' Deletes by reason id. The action-keyed removal is
    ''' EliminarRelacionConMotivoEstadoRecomendacion, which takes an idAccionTratamiento instead.
    ''' </summary>
    Public Sub EliminarMotivoEstadoRecomendacion(ByVal idMotivoEstadoRecomendacion As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarMotivoEstadoRecomendacion
        Dim gestor As GestorMotivo = GestorMotivo.getInstance
        gestor.EliminarMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
    End Sub

    ''' <summary>
    ''' The study id comes first and the general plan id second; see the worked order at
    ''' ConsultarExistenciaPlanMejoramientoAmenaza.
    ''' </summary>
    Public Function ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(ByVal idEstudio As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazasParaActualizarPlanMejoramientoAmenaza(idEstudio, idPlanMejoramientoGeneral)
    End Function

    ''' <summary>
    ''' A threat-level protection lookup. The next method adds a scenario id and still returns
    ''' DsEstudioAmenaza.
    ''' </summary>
    Public Function ConsultarValorProteccionAmenaza(ByVal idEstudioAmenaza As Integer) As Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarValorProteccionAmenaza
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarValorProteccionAmenaza(idEstudioAmenaza)
    End Function

    ''' <summary>
    ''' Threat id first, scenario id second, on GestorEstudioAmenaza rather than the threat-scenario
    ''' manager.
    ''' </summary>
    Public Function ConsultarValorProteccionEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarValorProteccionEstudioAmenazaEscenario
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarValorProteccionEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)
    End Function

    'INICIO CLASE AMZ PASO 5 METODO NUEVO
    Public Function ConsultarAmenazasQueRequierenManejoRiesgoPlanearSeguimiento(ByVal idPlanMejoramientoGeneral As Integer, ByVal actualizarEstado As Boolean) As Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasQueRequierenManejoRiesgoPlanearSeguimiento
        ' It has the same arguments and result type as ConsultarAmenazasQueRequierenManejoRiesgo
        ' but calls ConsultarAmenazasQueRequierenPlanManejoRiesgoPlanearSeguimiento, so which of
        ' the two a caller uses decides which manager query runs.
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazasQueRequierenPlanManejoRiesgoPlanearSeguimiento(idPlanMejoramientoGeneral, actualizarEstado)
    End Function

    ''' <summary>
    ''' Seven arguments pass by position in declaration order: idEmpresa, idEstudio, idMonitoreo,
    ''' idPlanMejoramientoGeneral, tipoPlan, actualizarEstado, idEstudioEscenario. Six are Integers,
    ''' so transposing any two compiles without warning. Keep the interface, this method and the
    ''' manager call in the same order when a parameter is added or moved.
    ''' </summary>
    Public Function ConsultarAmenazasYEstadoEnEjecutarSeguimiento(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idMonitoreo As Integer, ByVal idPlanMejoramientoGeneral As Integer, ByVal tipoPlan As Integer, ByVal actualizarEstado As Boolean, ByVal idEstudioEscenario As Integer) As Alvozo.LogicaNegocio.DsPlanMejoramientoAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasYEstadoEnEjecutarSeguimiento
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarAmenazasYEstadoEnEjecutarSeguimiento(idEmpresa, idEstudio, idMonitoreo, idPlanMejoramientoGeneral, tipoPlan, actualizarEstado, idEstudioEscenario)
    End Function


    ''' <summary>
    ''' Loads one general plan by its own id, unlike ConsultarExistenciaPlanMejoramientoGeneral,
    ''' which is keyed by study and plan type.
    ''' </summary>
    Public Function ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As Alvozo.LogicaNegocio.DsPlanMejoramientoGeneral Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        Return gestor.ConsultarPlanMejoramientoGeneralPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
    End Function

    Public Function ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(ByVal idPlanMejoramientoGeneral As Integer) As Alvozo.LogicaNegocio.DsAccionTratamiento Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        ' Actions for a whole general plan, rather than for a single plan-threat entry.
        Return gestor.ConsultarAccionesTratamientoPorIdPlanMejoramientoGeneral(idPlanMejoramientoGeneral)
    End Function

    ''' <summary>
    ''' Returns the manager's Integer count as is. The state id comes before the plan id, and
    ''' because both are Integers a swap is not caught by the compiler.
    ''' </summary>
    Public Function ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(ByVal idEstadoAccion As Integer, ByVal idPlanMejoramientoGeneral As Integer) As Integer Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarNumeroAccionesTratamientoPorIdEstadoAccion
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.ConsultarNumeroAccionesTratamientoPorIdEstadoAccion(idEstadoAccion, idPlanMejoramientoGeneral)
    End Function

    ''' <summary>
    ''' The read side of the after-controls evaluation. GuardarEvaluacionAmenazaDDControles writes
    ''' it and ActualizarEstadoEvaluarAmenazasDDControles takes a study id and a state; all three go
    ''' through GestorEstudioAmenaza.
    ''' </summary>
    Public Function CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.CargarEvaluacionAmenazaDespuesDeControlesPorIdEstudioAmenaza(idEstudioAmenaza)
    End Function

    Public Sub GuardarEvaluacionAmenazaDDControles(ByVal estudioAmenaza As LogicaNegocio.DsEstudioAmenaza) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarEvaluacionAmenazaDDControles
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' The dataset is handed over as the same instance, and no result comes back.
        gestor.GuardarEvaluacionAmenazaDDControles(estudioAmenaza)
    End Sub

    ''' <summary>
    ''' Every alert member in this class, including the audit variant at the end, goes through
    ''' GestorAccionTratamiento, and no separate alert manager is used.
    ''' </summary>
    Public Function ConsultarAlertasPorAccionTratamiento(ByVal idAccionTratamiento As Integer) As LogicaNegocio.DsAlerta Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAlertasPorAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.ConsultarAlertasPorAccionTratamiento(idAccionTratamiento)
    End Function

    ''' <summary>
    ''' Keyed by alert id rather than action id, and it returns the same DsAlerta type as the alert
    ''' queries.
    ''' </summary>
    Public Function ConsultarFuncionariosAlertadosPorIdAlerta(ByVal idAlerta As Integer) As LogicaNegocio.DsAlerta Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarFuncionariosAlertadosPorIdAlerta
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.ConsultarFuncionariosAlertadosPorIdAlerta(idAlerta)
    End Function


    Public Sub GuardarPlaneacionSeguimientoAccionTratamiento(ByVal accionTratamiento As LogicaNegocio.DsAccionTratamiento) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarPlaneacionSeguimientoAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        ' Saves the action dataset through GestorAccionTratamiento; only exceptions report a
        ' failure.
        gestor.GuardarPlaneacionSeguimientoAccionTratamiento(accionTratamiento)
    End Sub

    ''' <summary>
    ''' The Object result is passed on unchanged. GuardarAlertaAccionTratamientoAuditoria takes the
    ''' same DsAlerta but calls a different manager method.
    ''' </summary>
    Public Function GuardarAlertaAccionTratamiento(ByVal alerta As Alvozo.LogicaNegocio.DsAlerta) As Object Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarAlertaAccionTratamiento
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.GuardarAlertaAccionTratamiento(alerta)
    End Function

    ''' <summary>
    ''' DsAlerta carries the alert–functionary relation here too, so one dataset type serves alerts,
    ''' alert types and relations.
    ''' </summary>
    Public Function GuardarRelacionAlertaFuncionario(ByVal alertaFuncionario As Alvozo.LogicaNegocio.DsAlerta) As Object Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarRelacionAlertaFuncionario
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        Return gestor.GuardarRelacionAlertaFuncionario(alertaFuncionario)
    End Function

    Public Function CargarTipoAlerta() As Alvozo.LogicaNegocio.DsAlerta Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarTipoAlerta
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        ' ConsultarTipoAlerta is invoked with no parentheses or arguments, which Visual Basic
        ' allows for a parameterless member.
        Return gestor.ConsultarTipoAlerta
    End Function

    Public Function CargarAlerta(ByVal idAlerta As Integer) As Alvozo.LogicaNegocio.DsAlerta Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.CargarAlerta
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' Calls ConsultarAlertaPorIdAlerta; Cargar is this interface's name only.
        Return gestor.ConsultarAlertaPorIdAlerta(idAlerta)
    End Function

    Public Sub EliminarAlerta(ByVal idAlerta As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarAlerta
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' Deleting an alert does not call EliminarRelacionAlertaFuncionario; that is a separate
        ' member keyed by the relation id.
        gestor.EliminarAlerta(idAlerta)
    End Sub
    Public Function ConsultarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) As Alvozo.LogicaNegocio.DsAlerta Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarRelacionAlertaFuncionario
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' Keyed by idAlertaFuncionario, the relation's own id, not by idAlerta.
        Return gestor.ConsultarRelacionAlertaFuncionario(idAlertaFuncionario)
    End Function

    Public Sub EliminarRelacionAlertaFuncionario(ByVal idAlertaFuncionario As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarRelacionAlertaFuncionario
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance()
        ' Removes one alert–functionary relation by its own id, with no return value.
        gestor.EliminarRelacionAlertaFuncionario(idAlertaFuncionario)
    End Sub


    Public Function ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' A study-wide comparison on GestorEstudioAmenaza. The next member differs only in the
        ' manager method called.
        Return gestor.ConsultarComparacionFrecuenciaYRangoAntesYDespuesControles(idEstudio)
    End Function

    Public Function ConsultarComparacionRiesgoAntesYDespuesControles(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarComparacionRiesgoAntesYDespuesControles
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Same key and manager as the frequency comparison, but it calls
        ' ConsultarComparacionRiesgoAntesYDespuesControles.
        Return gestor.ConsultarComparacionRiesgoAntesYDespuesControles(idEstudio)
    End Function

    Public Function ConsultarEvaluacionDCAmenazasPorCategoria(ByVal idEstudioCategoria As Integer) As LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEvaluacionDCAmenazasPorCategoria
        Dim gestor As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        ' Uses GestorEstudioRiesgoAmenaza, a different manager from the GestorEstudioAmenaza used
        ' by the SAPE queries above.
        Return gestor.ConsultarEvaluacionDCAmenazasPorCategoria(idEstudioCategoria)
    End Function

    ''' <summary>
    ''' A cell lookup like the SAPE one, but with probabilidad and impacto axes and a DsAmenaza
    ''' result. For category 7 and the cell with probabilidad 4 and impacto 2, the call is (7, 4,
    ''' 2).
    ''' </summary>
    Public Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(ByVal idEstudioCategoria As Integer, ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer) As LogicaNegocio.DsAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC
        Dim gestor As GestorEstudioRiesgoAmenaza = GestorEstudioRiesgoAmenaza.getInstance
        Return gestor.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(idEstudioCategoria, valorProbabilidad, valorImpacto)
    End Function
    Public Function ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida
        Dim gestor As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        ' Study id and the forwarded actualizarEstado flag go to GestorEstudioEscenario.
        Return gestor.ConsultarEscenariosDeEstudioParaEvaluacionProteccionOfrecida(idEstudio, actualizarEstado)
    End Function

    Public Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Integer Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ContarProteccionExistenteEnEstudioAmenazaEscenario
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        ' The manager's Integer is returned as is, with the threat id first and the scenario id
        ' second.
        Return gestor.ContarProteccionExistenteEnEstudioAmenazaEscenario(idEstudioAmenaza, idEstudioEscenario)

    End Function

    ''' <summary>
    ''' A study-level Sub on GestorEstudioAmenazaControl. Any state handling is done in the manager,
    ''' and nothing is returned.
    ''' </summary>
    Public Sub ManejarEstadosIdentificarControlesNecesarios(ByVal idEstudio As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ManejarEstadosIdentificarControlesNecesarios
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        gestor.ManejarEstadosIdentificarControlesNecesarios(idEstudio)
    End Sub

    ''' <summary>
    ''' Routed to GestorEscenarioArea although it returns DsEstudioEscenario. The next method has
    ''' the same three parameters in the same order but goes to GestorEscenarioObjetivoEstudio.
    ''' </summary>
    Public Function ConsultarEscenariosEtapaCuatroPorIdEstudio(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosEtapaCuatroPorIdEstudio
        Dim gestor As GestorEscenarioArea = GestorEscenarioArea.getInstance
        Return gestor.ConsultarEscenariosEtapaCuatroPorIdEstudio(idEstudio, idEmpresa, actualizarEstado)
    End Function

    Public Function ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo(ByVal idEstudio As Integer, ByVal idEmpresa As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo
        Dim gestor As GestorEscenarioObjetivoEstudio = GestorEscenarioObjetivoEstudio.getInstance
        ' Study id, company id and flag are forwarded in that order, matching the preceding
        ' method.
        Return gestor.ConsultarEscenariosPorIdEstudioParaRelacionControlObjetivo(idEstudio, idEmpresa, actualizarEstado)
    End Function

    ''' <summary>
    ''' A two-argument form without idEmpresa, unlike the two scenario queries above.
    ''' </summary>
    Public Function ConsultarEscenariosOpinionDiseñadorPorIdEstudio(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As LogicaNegocio.DsEstudioEscenario Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosOpinionDiseñadorPorIdEstudio
        Dim gestor As GestorEstudioEscenario = GestorEstudioEscenario.getInstance
        Return gestor.ConsultarEscenariosOpinionDiseñadorPorIdEstudio(idEstudio, actualizarEstado)
    End Function

    Public Sub ActualizarEstadoEvaluarAmenazasDDControles(ByVal idEstudio As Integer, ByVal estado As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ActualizarEstadoEvaluarAmenazasDDControles
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        ' Takes a bare Integer state. This layer does not check that value against any range.
        gestor.ActualizarEstadoEvaluarAmenazasDDControles(idEstudio, estado)
    End Sub

    ''' <summary>
    ''' Returns the dataset, not a Boolean, so the caller reads the answer from its contents.
    ''' </summary>
    Public Function ConsultarSiAmenazaTieneControl(ByVal idEstudioAmenaza As Integer) As Alvozo.LogicaNegocio.DsEstudioAmenaza Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarSiAmenazaTieneControl
        Dim gestor As GestorEstudioAmenaza = GestorEstudioAmenaza.getInstance
        Return gestor.ConsultarSiAmenazaTieneControl(idEstudioAmenaza)
    End Function

    Public Sub ActualizarEstadoConsolidadoReportes(ByVal idEstudio As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ActualizarEstadoConsolidadoReportes
        Dim gestor As GestorPlanManejoRiesgo = GestorPlanManejoRiesgo.getInstance
        ' A study-level update on GestorPlanManejoRiesgo, with no return value.
        gestor.ActualizarEstadoConsolidadoReportes(idEstudio)
    End Sub

    ''' <summary>
    ''' Despite the existence wording, the caller gets a DsEstudioAmenazaControl for the
    ''' threat-scenario pair, not a flag.
    ''' </summary>
    Public Function ConsultarExistenciaAmenazaEnEstudioAmenazaControl(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As Alvozo.LogicaNegocio.DsEstudioAmenazaControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarExistenciaAmenazaEnEstudioAmenazaControl
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        Return gestor.ConsultarExistenciaAmenazaEnEstudioAmenazaControl(idEstudioAmenaza, idEstudioEscenario)
    End Function

    ''' <summary>
    ''' A study-wide update through GestorEstudioAmenazaEscenario.
    ''' ManejarEstadosIdentificarControlesNecesarios, also keyed by study, uses
    ''' GestorEstudioAmenazaControl.
    ''' </summary>
    Public Sub ActualizarRelacionAmenazaControlEnEscenario(ByVal idEstudio As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ActualizarRelacionAmenazaControlEnEscenario
        Dim gestor As GestorEstudioAmenazaEscenario = GestorEstudioAmenazaEscenario.getInstance
        gestor.ActualizarRelacionAmenazaControlEnEscenario(idEstudio)
    End Sub

    ''' <summary>
    ''' Takes an action id, not a reason id, and goes to GestorMotivo.
    ''' </summary>
    Public Sub EliminarRelacionConMotivoEstadoRecomendacion(ByVal idAccionTratamiento As Integer) Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.EliminarRelacionConMotivoEstadoRecomendacion
        Dim gestor As GestorMotivo = GestorMotivo.getInstance
        gestor.EliminarRelacionConMotivoEstadoRecomendacion(idAccionTratamiento)
    End Sub

    Public Function ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(ByVal idEstudio As Integer) As LogicaNegocio.DsEstudioCategoria Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas
        Dim gestor As GestorEstudioCategoriaRiesgo = GestorEstudioCategoriaRiesgo.getInstance
        ' Uses GestorEstudioCategoriaRiesgo, the only member here that calls it.
        Return gestor.ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(idEstudio)
    End Function

    ''' <summary>
    ''' The description String is forwarded untouched, so no trimming or Nothing check happens
    ''' before the manager receives it.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal descripcionControl As String) As LogicaNegocio.DsEstudioAmenazaControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        Return gestor.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorDescripcion(idEmpresa, idEstudioAmenaza, descripcionControl)
    End Function

    ''' <summary>
    ''' Same company and threat-study keys, narrowed by a control id. All three are Integers, so
    ''' their order matters.
    ''' </summary>
    Public Function ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(ByVal idEmpresa As Integer, ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer) As LogicaNegocio.DsEstudioAmenazaControl Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl
        Dim gestor As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance
        Return gestor.ConsultarControlesDeEmpresaAndEstudioAmenazaBusquedaPorIdControl(idEmpresa, idEstudioAmenaza, idControl)
    End Function

    Public Function GuardarAlertaAccionTratamientoAuditoria(ByVal alerta As Alvozo.LogicaNegocio.DsAlerta) As Object Implements Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro.GuardarAlertaAccionTratamientoAuditoria
        Dim gestor As GestorAccionTratamiento = GestorAccionTratamiento.getInstance
        ' The audit form of GuardarAlertaAccionTratamiento: same DsAlerta input, a different
        ' manager method, and an Object result passed on unchanged.
        Return gestor.GuardarAlertaAccionTratamientoAuditoria(alerta)
    End Function

End Class
