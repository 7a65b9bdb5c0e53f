Namespace SistemaGestionRiesgos


    ''' <summary>
    ''' Interface para el manejo de procesos de negocio de consultas generales.
    ''' </summary>
    Public Interface ISistemaGestionRiesgosEtapaUno

        ' Método para buscar estudios a partir de un identificador de estudio.

        ''' <summary>
        ''' Método para buscar estudios a partir de un identificador de estudio.
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        ''' <returns>Los datos de estudio.</returns>
        Function ConsultarEstudioParaCreacion(ByVal idEstudio As Integer) As DsEstudio

        ' Método para obtener un listado de estudios de una empresa.

        ''' <summary>
        ''' Método para obtener un listado de estudios de una empresa.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa.</param>
        ''' <returns>Los datos consultados.</returns>
        Function ConsultarEstudios(ByVal idEmpresa As Integer) As DsEstudio

        ' Método para guardar la información de un estudio.

        ''' <summary>
        ''' Método para guardar la información de un estudio.
        ''' </summary>
        ''' <param name="estudio">Los datos del estudio.</param>
        Function GuardarEstudio(ByVal estudio As DsEstudio) As Object

        ' Método para cargar la información de un estudio.

        ''' <summary>
        ''' Método para cargar la información de un estudio.
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        ''' <returns>Los datos consultados.</returns>
        Function CargarEstudio(ByVal idEstudio As Integer) As DsEstudio

        ' Método para obtener la información de un estudio, basado en el nombre del estudio.

        ''' <summary>
        ''' Método para obtener la información de un estudio, basado en el nombre del estudio.
        ''' </summary>
        ''' <param name="idEmpresa">Identificador de la empresa.</param>
        ''' <param name="nombreEstudio">Nombre de estudio.</param>
        ''' <returns>Los datos consultados.</returns>
        Function BuscarEstudioPorNombre(ByVal idEmpresa As Integer, ByVal nombreEstudio As String) As DsEstudio

        ' Método para eliminar la información de un estudio.

        ''' <summary>
        ''' Método para eliminar la información de un estudio.
        ''' </summary>
        ''' <param name="idEstudio">Identificador del estudio.</param>
        Sub EliminarEstudio(ByVal idEstudio As Integer)

        'Metodo para continuar con el requerimiento 
        ''' <summary>
        ''' Método para continuar con el requerimiento 
        ''' </summary>
        ''' <param name="IdTipoEscenario">Identificador del Escenario.</param> 
        '''  <param name="IdEmpresa">Identificador de la Empresa.</param> 
        '''  <param name="IdEstudio">Identificador del Estudio.</param> 
        ''' <returns>Los datos consultados.</returns>
        Function ConsultarEscenariosEstudios(ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer, ByVal IdEstudio As Integer) As DsEstudioEscenario


        ''' <summary>
        ''' Loaded by idEstudio, while the technical-sheet B and C loaders take IdAplicacion, so the
        ''' application id has to be obtained before those sheets can be read.
        ''' </summary>
        Function CargarAplicacion(ByVal idEstudio As Integer) As DsAplicacion

        ''' <summary>
        ''' These existence checks return Boolean only, letting callers branch without loading the
        ''' characterisation itself.
        ''' </summary>
        Function ConsultarExistenciaCaracterizacion(ByVal idEstudio As Integer) As Boolean
        Function ConsultarExistenciaCaracterizacionProceso(ByVal idEstudio As Integer) As Boolean
        ''' <summary>
        ''' The study id comes first and the company id second here, the reverse of the stage two
        ''' category query.
        ''' </summary>
        Function ConsultarAreasEstudios(ByVal idEstudio As Integer, ByVal idEmpresa As Integer) As DsEstudioArea
        ''' <summary>
        ''' Parameter order is IdEstudio, IdTipoEscenario, IdEmpresa, whereas
        ''' ConsultarEscenariosEstudios takes IdTipoEscenario, IdEmpresa, IdEstudio. All three are
        ''' Integer, so a mixed-up order still compiles and passes the wrong ids.
        ''' </summary>
        Function ConsultarEscenariosProceso(ByVal IdEstudio As Integer, ByVal IdTipoEscenario As Integer, ByVal IdEmpresa As Integer) As DsEstudioEscenario
        ''' <summary>
        ''' Saves the process together with its study scenarios. GuardarCaracterizacionProcesoB
        ''' takes study areas instead, so the dataset passed decides which relation is written.
        ''' </summary>
        Sub GuardarProceso(ByVal dsProceso As DsProceso, ByVal dsEstudioEscenario As DsEstudioEscenario)
        ''' <summary>
        ''' Same split as for processes: this overload links the application to scenarios, and the B
        ''' overload links it to areas.
        ''' </summary>
        Sub GuardarCaracterizacionAplicacion(ByVal aplicacion As DsAplicacion, ByVal dsEstudioEscenario As DsEstudioEscenario)
        Function CargarProceso(ByVal IdProceso As Integer) As DsProceso

        Function ConsultarProceso(ByVal IdEstudio As Integer) As DsProceso
        ''' <summary>
        ''' Process characterisation tied to study areas rather than scenarios.
        ''' </summary>
        Sub GuardarCaracterizacionProcesoB(ByVal proceso As DsProceso, ByVal dsEstudioArea As DsEstudioArea)
        Sub GuardarCaracterizacionAplicacionB(ByVal aplicacion As DsAplicacion, ByVal dsEstudioArea As DsEstudioArea)
        Function ConsultarRelacionEstudioEscenario(ByVal IdEstudio As Integer, ByVal IdEmpresa As Integer) As DsEstudioEscenario
        Function ConsultarAplicacion(ByVal IdEstudio As Integer) As DsAplicacion

        ''' <summary>
        ''' Método para cargar los datos de una ficha tecnica A.
        ''' </summary>
        ''' <param name="IdEstudio">Identificador del estudioFichaTecA.</param>
        ''' <returns>Los datos consultados.</returns>
        Function CargarFichaTecnicaA(ByVal IdEstudio As Integer) As DsAplicacion

        ''' <summary>
        ''' Método para guardar los datos de la ficha tecnica A.
        ''' </summary>
        ''' <param name="fichaT">DataSet <entity>FichaTecnicaA</entity> a guardar</param>       
        Sub GuardarFichaTecnicaA(ByVal fichaT As DsAplicacion)

        ''' <summary>
        ''' Método para obtener un listado de origenes para el sistema.
        ''' </summary>
        ''' <returns>Los datos consultados.</returns>
        Function ConsultarOrigenSistema() As DsOrigenSistema.TblOrigenSistemaDataTable

        ''' <summary>
        ''' Método para guardar la ficha tecnica de la parte B
        ''' </summary>
        ''' <param name="requerimiento">Lista de datos cargados en la grilla del formulario</param>
        Sub GuardarFichaTecnicaB(ByVal requerimiento As DsRequerimientoAplicacion)
        ''' <summary>
        ''' Método para obtener un listado de los requerimientos de aplicación para el sistema.
        ''' </summary>
        ''' <param name="IdAplicacion">Identificador de la caracterizacion.</param>
        ''' <returns>Los datos consultados.</returns>
        Function CargarFichaTecnicaB(ByVal IdAplicacion As Integer) As DsRequerimientoAplicacion

        ''' <summary>
        ''' Método para guardar los datos de la ficha tecnica C.
        ''' </summary>
        ''' <param name="documentacion">Objeto DataSet del que se obtiene la información</param>    
        Sub GuardarFichaTecnicaC(ByVal documentacion As DsDocumentacion)

        ''' <summary>
        ''' Método para obtener un listado de los requerimientos de aplicación para el sistema.
        ''' </summary>
        ''' <param name="IdAplicacion">Identificador de la caracterizacion.</param>
        ''' <returns>Los datos consultados.</returns>
        Function CargarFichaTecnicaC(ByVal IdAplicacion As Integer) As DsDocumentacion

        ''' <summary>
        ''' Keyed by idEstudio, while the two checks below are keyed by idAplicacion.
        ''' </summary>
        Function ConsultarExistenciaFichaTecnica(ByVal idEstudio As Integer) As Boolean
        Function ConsultarExistenciaDocumentacion(ByVal idAplicacion As Integer) As Boolean
        Function ConsultarExistenciaRequerimiento(ByVal idAplicacion As Integer) As Boolean
        ''' <summary>
        ''' Filtered by area. ConsultarEstudiosPorUsuario below filters by user instead.
        ''' </summary>
        Function ConsultarEstudiosParaEvaluador(ByVal idArea As Integer) As DsEstudio

        ''' <summary>
        ''' Consulta los estudios asignados al evaluador
        ''' </summary>
        ''' <param name="idUsuario"></param>
        ''' <returns>Estudios asignados al evaluador</returns>
        Function ConsultarEstudiosPorUsuario(ByVal idUsuario As Integer) As DsEstudio


        ''' <summary>
        ''' Takes only idEstudio, so the technical-sheet state is updated for the whole study.
        ''' </summary>
        Sub ActualizaEstadoFichaTecnica(ByVal idEstudio As Integer)

    End Interface
End Namespace
