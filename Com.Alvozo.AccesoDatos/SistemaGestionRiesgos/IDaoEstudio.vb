' Declares data access for studies and their general improvement plans. It covers lookups by id,
' company, name, macroprocess, evaluator area and user, saving and deletion, usage counts, and
' flag updates. A set of cascade-deletion members reads table lists, child ids, column existence
' and primary-key names by table name, then deletes by table, column and criterion, all through
' the caller's IDataBase.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoEstudio
        Function ConsultarEstudioParaCreacion(ByVal idEstudio As Integer) As DsEstudio
        Function ConsultarEstudioPorIdEmpresa(ByVal idEmpresa As Integer) As DsEstudio
        Function GuardarEstudio(ByVal estudio As DsEstudio, ByVal db As IDataBase) As Integer
        Function ConsultarDatosPoridEstudio(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsEstudio
        Function ConsultarEstudioPoridEstudio(ByVal idEstudio As Integer) As DsEstudio
        Function ConsultarEstudioPoridEmpresaAndnombreEstudio(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio
        ''' <summary>
        ''' Two separately declared name-validation queries with the same parameters; each caller
        ''' must use the one its implementation expects.
        ''' </summary>
        Function ConsultarEstudioPoridEmpresaAndnombreEstudioParavalidarNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio

        Function ConsultarEstudioPoridEmpresaAndnombreEstudioValidarNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio

        Function ConsultarEstudioPoridMacroproceso(ByVal idMacroproceso As Integer) As DsEstudio
        ''' <summary>
        ''' Counts returned as Integer, usable to check for zero before deleting a study.
        ''' </summary>
        Function ContarEstudioEnAplicacion(ByVal id As Integer) As Integer
        Function ContarEstudioEnProceso(ByVal id As Integer) As Integer
        Sub EliminarEstudio(ByVal id As Integer, ByVal db As IDataBase)
        Sub AdicionarNumeroParticipante(ByVal idEstudio As Integer, ByVal numeroParticipante As Integer)
        Function ConsultarPlanMejoramientoGeneralPoridEstudio(ByVal idEstudio As Integer, ByVal tipoPlan As Integer) As DsPlanMejoramientoGeneral
        ''' <summary>
        ''' Declared without a return type, so it returns Object.
        ''' </summary>
        Function GuardarPlanMejoramientoGeneral(ByVal planMejoramientoGeneral As DsPlanMejoramientoGeneral, ByVal db As IDataBase)
        Sub ActualizarMonitoreoEnEstudio(ByVal idMonitoreo As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase)
        Function ConsultarEstudiosParaEvaluador(ByVal idArea As Integer) As DsEstudio

        Function ConsultarEstudiosPorUsuario(ByVal idUsuario As Integer) As DsEstudio
        Function ConsultarTablasEliminacionCascada(ByVal nombreTabla As String, ByVal db As IDataBase) As DsTablasEliminacionCascada
        ''' <summary>
        ''' Table, column and criterion are all strings, so the caller chooses which table and rows
        ''' this delete reaches.
        ''' </summary>
        Sub EliminacionEnCascada(ByVal nombreTabla As String, ByVal columna As String, ByVal criterioEliminacion As String, ByVal db As IDataBase)
        ''' <summary>
        ''' Overloaded at the end of the interface by a version taking only the study id.
        ''' </summary>
        Sub ActualizarCampoEvaluacionDelphy(ByVal idEstudio As Integer, ByVal evaluacionDelphy As Boolean, ByVal db As IDataBase)
        Function ConsultarExistenciaDeProcesoEnEstudio(ByVal idProcesoEmpresa As Integer) As DsEstudio
        Function ConsultarIdentidicadoresTablasNietas(ByVal nombreTabla As String, ByVal columna As String, ByVal criterioEliminacion As String, ByVal db As IDataBase) As DsTablasEliminacionCascada
        Function ConsultarExistenciaColumnaEnTabla(ByVal nombreTabla As String, ByVal columna As String, ByVal db As IDataBase) As DsTablasEliminacionCascada
        Function ConsultarNombreClavePrimaria(ByVal nombreTabla As String, ByVal db As IDataBase) As String
        Sub ActualizarEstudioTerminado(ByVal idEstudio As Integer, ByVal terminado As Boolean, ByVal db As IDataBase)


    Sub EliminarAmenazaCategoriaCascada(ByVal idEstudioAmenaza As Integer, ByVal db As IDataBase)

    Sub ActualizarCampoEvaluacionDelphy(ByVal idEstudio As Integer)

    Function ConsultarUsuarioEstudioEmpresa(ByVal idEmpresa As Integer, ByVal idUsuario As Integer) As DsEstudio

    End Interface
End Namespace
