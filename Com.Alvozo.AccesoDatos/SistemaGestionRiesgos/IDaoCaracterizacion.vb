Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Queries here return typed datasets keyed by study, process or application id. The report
    ''' members return plain DataSet objects.
    ''' </summary>
    Public Interface IDaoCaracterizacion

        ''' <summary>
        ''' This member and the next take the same three Integer ids in different orders. Swapping
        ''' them by position still compiles, so pass them carefully.
        ''' </summary>
        Function ConsultarEscenarioPoridEstudio(ByVal idEstudio As Integer, ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer) As DsEstudioEscenario
        Function ConsultarEscenarioPorTipoEscenarioAndEmpresa(ByVal idTipoEscenario As Integer, ByVal idEmpresa As Integer, ByVal idEstudio As Integer) As DsEstudioEscenario


        ''' <summary>
        ''' Writes in this interface take the caller's IDataBase; the queries do not.
        ''' </summary>
        Function GuardarProceso(ByVal dsProceso As DsProceso, ByVal db As IDataBase) As Integer
        Function GuardarAplicacion(ByVal aplicacion As DsAplicacion, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' This and ConsultarAplicacion below share the same parameter and return type, so check
        ''' which query a caller relies on before swapping one for the other.
        ''' </summary>
        Function ConsultarAplicacionPoridEstudio(ByVal idEstudio As Integer) As DsAplicacion
        Function ConsultarProcesoPoridProceso(ByVal idProceso As Integer) As DsProceso
        Function ConsultarProcesoPoridEstudio(ByVal idEstudio As Integer) As DsProceso
        Function ActualizarProcesoB(ByVal proceso As DsProceso, ByVal db As IDataBase) As Integer
        Function ActualizarAplicacionB(ByVal aplicacion As DsAplicacion, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' Study id comes first and company id second. Both are Integer, so reversing them still
        ''' compiles.
        ''' </summary>
        Function ConsultarAreasPoridEstudioAndIdEmpresa(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioArea
        ''' <summary>
        ''' Takes a DsAplicacion and the caller's IDataBase, like ActualizarAplicacionB, so the two
        ''' updates are told apart only by name.
        ''' </summary>
        Function ActualizarAplicacionFichaTecnicaA(ByVal fichaT As DsAplicacion, ByVal db As IDataBase) As Integer
        ''' <summary>
        ''' Returns the DataTable itself, not the containing DsOrigenSistema.
        ''' </summary>
        Function ConsultarOrigenSistema() As DsOrigenSistema.TblOrigenSistemaDataTable
        ''' <summary>
        ''' Requirements and documentation for an application are saved with this member and the
        ''' documentation one below, and read back by application id through the matching queries.
        ''' </summary>
        Function GuardarRequerimientoAplicacion(ByVal requerimiento As DsRequerimientoAplicacion, ByVal db As IDataBase) As Integer
        Function ConsultarRequerimientoPoridAplicacion(ByVal idAplicacion As Integer) As DsRequerimientoAplicacion
        Function ConsultarAplicacion(ByVal idEstudio As Integer) As DsAplicacion
        Function GuardarDocumentacionAplicacion(ByVal documentacion As DsDocumentacion, ByVal db As IDataBase) As Integer
        Function ConsultarDocumentacionPoridAplicacion(ByVal idAplicacion As Integer) As DsDocumentacion
        ''' <summary>
        ''' Returns the dataset rather than a Boolean, so the caller judges existence from its rows.
        ''' </summary>
        Function ConsultarExistenciaFichaTecnica(ByVal idEstudio As Integer) As DsAplicacion
        Function ConsultarAplicacionPoridEstudioDS(ByVal idEstudio As Integer) As DataSet
        Function ConsultaReporteCaracterizacionProceso(ByVal idEstudio As Integer) As DataSet
        ''' <summary>
        ''' Same signature as ConsultarAplicacionPoridEstudioDS above; both return a plain DataSet
        ''' for one study.
        ''' </summary>
        Function ConsultarAplicacionPoridEstudioReporte(ByVal idEstudio As Integer) As DataSet
        Function ConsultaReporteCaracterizacionAplicacion(ByVal idEstudio As Integer) As DataSet
        ''' <summary>
        ''' Looks up by application id, where the other application queries take a study id.
        ''' </summary>
        Function ConsultarAplicacionPoridAplicacion(ByVal idAplicacion As Integer) As DsAplicacion
    End Interface
End Namespace
