' Declares data access for the risk categories selected in a study. It covers selection,
' insertion, update and deletion of study categories, ranking by average impact and position,
' critical-category filters, and two parallel follow-up flows: monitoring and compliance audit of
' controls. Each flow reads existing-protection and residual-risk percentages per category, checks
' for a category record in that flow, and inserts or updates those figures. Rows travel as
' TblEstudioCategoriaRow, and writes meant to share work take the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoCategoriaRiesgoEstudio
        ''' <summary>
        ''' Needs both the company id and the study id as well as the caller's IDataBase.
        ''' </summary>
        Function ConsultarCategoriaRiesgoPoridEmpresa(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase) As DsEstudioCategoria
        Function InsertarEstudioCategoria(ByVal estudioCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' Overloaded at the end of the interface by a version taking study id, category id and a
        ''' stage string.
        ''' </summary>
        Sub EliminarEstudioCategoria(ByVal id As Integer, ByVal db As IDataBase)
        Function ConsultarCategoriaRiesgoPorIdEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarCategoriasCriticasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        ''' <summary>
        ''' Same query as ConsultarCategoriasCriticasPorEstudio but run through the supplied
        ''' IDataBase (parameter named bd).
        ''' </summary>
        Function ConsultarCategoriasCriticasPorEstudioConDB(ByVal idEstudio As Integer, ByVal bd As IDataBase) As DsEstudioCategoria
        ''' <summary>
        ''' Declared without a return type, so it returns Object.
        ''' </summary>
        Function ActualizarEstudioCategoria(ByVal fila As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        ''' <summary>
        ''' Writes an Integer average impact with no IDataBase parameter, unlike the row-based
        ''' update above.
        ''' </summary>
        Sub ColocarPromedioImpacto(ByVal idEstudioCategoria As Integer, ByVal promedioImpacto As Integer)
        Sub AsignarPosicion(ByVal idEstudioCategoria As Integer, ByVal posicionCategoria As Integer)
        Function ConsultarCategoriaRiesgoPorIdEstudioOrdenadoPorPromedio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarAmenazasPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' None of the three parameters nor the return value has a type, so all are Object and any
        ''' argument type compiles.
        ''' </summary>
        Function ConsultarAmenazasPorIdEstudioCategoriaAndValorProbabilidadAndValorImpacto(ByVal idEstudioCategoria, ByVal valorProbabilidad, ByVal valorImpacto)
        Function ConsultarEstudioCategoriaPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioCategoria
        ''' <summary>
        ''' Monitoring flow: reads existing-protection and residual-risk percentages for one study
        ''' category.
        ''' </summary>
        Function ConsultarPorcentajesProteccionExistenteAndRiesgoResidualMonitoreoPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer, ByVal db As IDataBase) As DsRiesgoAmenazaEstudio
        Function ConsultarAmenazasPorNivelRiesgoMonitoreoAndCategoria(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal db As IDataBase) As DsAmenazasPorNivelRiesgo
        Function ConsultarDatosMonitoreoDeAmenazaPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
        ''' <summary>
        ''' These paired insert and update members take a category row and IDataBase, and return
        ''' Object.
        ''' </summary>
        Function InsertarPerfilRiesgoMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Function ActualizarPerfilRiesgoMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Function ConsultarHistoricoPorIdEstudioCategoria(ByVal idEmpresa As Integer, ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal tipoMonitoreo As Integer) As DsHistoricoMonitoreo
        ''' <summary>
        ''' Checks for a category's record in a given monitoring run; an empty result would lead the
        ''' caller to the insert member and a found one to the update member.
        ''' </summary>
        Function ConsultarCategoriaEnEstudioCategoriaMonitoreo(ByVal idEstudioCategoria As Integer, ByVal idMonitoreo As Integer, ByVal db As IDataBase) As DsEstudioCategoria
        Function InsertarDatosDePeYRrPorMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Function ActualizarDatosDePeYRrPorMonitoreoPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        ''' <summary>
        ''' Stores a range id for one study category through the caller's IDataBase.
        ''' </summary>
        Sub ActualizarConIdRangoImpactoUnEstudioCategoria(ByVal idEstudioCategoria As Integer, ByVal idRangoImpacto As Integer, ByVal db As IDataBase)
        Function ConsultarRangoImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarPosicionPorImpactoDeCategoriasPorEstudio(ByVal idEstudio As Integer) As DsEstudioCategoria
        ''' <summary>
        ''' Variant of the impact-position query above for the method named Churman.
        ''' </summary>
        Function ConsultarPosicionPorImpactoDeCategoriasPorEstudioPorChurman(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarCategoriasAsociadasAAreasDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarDatosCategoriasDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ReporteProteccionExistenteRiesgoResidualCategoriasDeMonitoreoActual(ByVal idEstudio As Integer) As DsEstudioCategoria
        ''' <summary>
        ''' Returns DsDelphy rather than a category dataset.
        ''' </summary>
        Function ConsultaRangosDeEvaluacion(ByVal idEstudio As Integer) As DsDelphy
        Sub ActualizacionDeUsuarioPorIdEstudioCategoria(ByVal idEstudioCategoria As Integer, ByVal idUsuario As Integer, ByVal db As IDataBase)
        Function ConsultarCategoriasParaSeleccionDeCriticasSinPriorizacion(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarCategoriasCriticasPorEstudioQuepasanDeEtapaTresEnAdelante(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarCategoriasCriticasPorEstudioConAmenazasSeleccionadas(ByVal idEstudio As Integer) As DsEstudioCategoria
        Function ConsultarDatosCategoriasPertenecientesAuditoriaCumplControles(ByVal idEstudio As Integer) As DsEstudioCategoria
        ''' <summary>
        ''' Audit flow: mirrors the monitoring members, keyed by plan-audit id instead of monitoring
        ''' id, and declared as Sub rather than Function.
        ''' </summary>
        Function ConsultarPorcentajesPEAndRRAuditoriaCumplControlesPorCategoriaRiesgo(ByVal idEstudioCategoria As Integer, ByVal db As IDataBase) As DsRiesgoAmenazaEstudio
        Sub ActualizarPerfilRiesgoAuditoriaCumplControlesPorCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Function ConsultarCategoriaEnEstudioCategoriaAuditoria(ByVal idEstudioCategoria As Integer, ByVal idPlanAuditoria As Integer, ByVal db As IDataBase) As DsEstudioCategoria
        Sub InsertarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Sub ActualizarDatosDePeYRrPorAuditoriaCumplControlesParaCategoria(ByVal datosCategoria As DsEstudioCategoria.TblEstudioCategoriaRow, ByVal db As IDataBase)
        Function ConsultarPorcentajeCumplimientoControlesPorCategorias(ByVal idPlanAuditoria As Integer) As DsEstudioCategoria
        Function ConsultarHallazgosCumplControlesPorCategoria(ByVal idEstudioCategoria As Integer) As DsHallazgoCumplimientoControl
    ''' <summary>
    ''' Returns an untyped DataSet for the report.
    ''' </summary>
    Function ReporteCategoriaRiesgoSelecionada(ByVal idEstudio As Integer) As DataSet

    ''' <summary>
    ''' Overload that adds the study id and a stage string to the delete, with the caller's
    ''' IDataBase.
    ''' </summary>
    Sub EliminarEstudioCategoria(ByVal idEstudio As Integer, ByVal idEstudioCategoria As Integer, ByVal Etapa As String, ByVal db As IDataBase)

    End Interface
End Namespace
