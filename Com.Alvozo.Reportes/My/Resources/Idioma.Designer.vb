Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Idioma

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Com.Alvozo.Reportes.Idioma", GetType(Idioma).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Invalida la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property a() As String
            Get
                Return ResourceManager.GetString("a", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccionDeTratamiento() As String
            Get
                Return ResourceManager.GetString("AccionDeTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccionesCorrectivas() As String
            Get
                Return ResourceManager.GetString("AccionesCorrectivas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccionesRecomendadas() As String
            Get
                Return ResourceManager.GetString("AccionesRecomendadas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccionMejoramiento() As String
            Get
                Return ResourceManager.GetString("AccionMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AccionTratamiento() As String
            Get
                Return ResourceManager.GetString("AccionTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aceptable() As String
            Get
                Return ResourceManager.GetString("Aceptable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aceptado() As String
            Get
                Return ResourceManager.GetString("Aceptado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Actividad() As String
            Get
                Return ResourceManager.GetString("Actividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ActividadAsociada() As String
            Get
                Return ResourceManager.GetString("ActividadAsociada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Actividades() As String
            Get
                Return ResourceManager.GetString("Actividades", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Activo() As String
            Get
                Return ResourceManager.GetString("Activo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Adquisicion() As String
            Get
                Return ResourceManager.GetString("Adquisicion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Agente() As String
            Get
                Return ResourceManager.GetString("Agente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Agentes() As String
            Get
                Return ResourceManager.GetString("Agentes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AgentesGeneradores() As String
            Get
                Return ResourceManager.GetString("AgentesGeneradores", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Alcance() As String
            Get
                Return ResourceManager.GetString("Alcance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlcanceAuditoria() As String
            Get
                Return ResourceManager.GetString("AlcanceAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Alternativa() As String
            Get
                Return ResourceManager.GetString("Alternativa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlternativaDeManejo() As String
            Get
                Return ResourceManager.GetString("AlternativaDeManejo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlternativaDeTRatamientoDelRiesgo() As String
            Get
                Return ResourceManager.GetString("AlternativaDeTRatamientoDelRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AlternativasDeManejo() As String
            Get
                Return ResourceManager.GetString("AlternativasDeManejo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Alto() As String
            Get
                Return ResourceManager.GetString("Alto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Amenaza() As String
            Get
                Return ResourceManager.GetString("Amenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Amenazas() As String
            Get
                Return ResourceManager.GetString("Amenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AntesDeControles() As String
            Get
                Return ResourceManager.GetString("AntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aplica() As String
            Get
                Return ResourceManager.GetString("Aplica", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Aplicable() As String
            Get
                Return ResourceManager.GetString("Aplicable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Area() As String
            Get
                Return ResourceManager.GetString("Area", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreaOrganizacional() As String
            Get
                Return ResourceManager.GetString("AreaOrganizacional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreaOrganizacionalResponsable() As String
            Get
                Return ResourceManager.GetString("AreaOrganizacionalResponsable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreaOrganizacionalSupervisora() As String
            Get
                Return ResourceManager.GetString("AreaOrganizacionalSupervisora", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreasOrganizacionales() As String
            Get
                Return ResourceManager.GetString("AreasOrganizacionales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreasVsCantidadEventos() As String
            Get
                Return ResourceManager.GetString("AreasVsCantidadEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AreasVsCuantia() As String
            Get
                Return ResourceManager.GetString("AreasVsCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Auditor() As String
            Get
                Return ResourceManager.GetString("Auditor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BaseDatos() As String
            Get
                Return ResourceManager.GetString("BaseDatos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BENEF() As String
            Get
                Return ResourceManager.GetString("BENEF", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Beneficio() As String
            Get
                Return ResourceManager.GetString("Beneficio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CalificacionRiesgoInherente() As String
            Get
                Return ResourceManager.GetString("CalificacionRiesgoInherente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cantidad() As String
            Get
                Return ResourceManager.GetString("Cantidad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaArea() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaAreaPorRangoCuantia() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaAreaPorRangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaAreaPorRangoFecha() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaAreaPorRangoFecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaCategoria() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaCategoriaPorRangoCuantia() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaCategoriaPorRangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaCategoriaPorRangoFecha() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaCategoriaPorRangoFecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaLinea() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaLinea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaLineaPorRangoCuantia() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaLineaPorRangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaLineaPorRangoFecha() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaLineaPorRangoFecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaTipoPerdida() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaTipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaTipoPerdidaPorRangoCuantia() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaTipoPerdidaPorRangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaTipoPerdidaPorRangoFecha() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaTipoPerdidaPorRangoFecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaZona() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaZona", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaZonaPorRangoCuantia() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaZonaPorRangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadCuantiaPerdidaZonaPorRangoFecha() As String
            Get
                Return ResourceManager.GetString("CantidadCuantiaPerdidaZonaPorRangoFecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CantidadDeAmenazas() As String
            Get
                Return ResourceManager.GetString("CantidadDeAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cargo() As String
            Get
                Return ResourceManager.GetString("Cargo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CargoEjecutor() As String
            Get
                Return ResourceManager.GetString("CargoEjecutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CargoResponsable() As String
            Get
                Return ResourceManager.GetString("CargoResponsable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CargoSupervisor() As String
            Get
                Return ResourceManager.GetString("CargoSupervisor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Categoria() As String
            Get
                Return ResourceManager.GetString("Categoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CategoriaRiesgo() As String
            Get
                Return ResourceManager.GetString("CategoriaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Categorias() As String
            Get
                Return ResourceManager.GetString("Categorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CategoriasVsCantidadEventos() As String
            Get
                Return ResourceManager.GetString("CategoriasVsCantidadEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CategoriasVsCuantia() As String
            Get
                Return ResourceManager.GetString("CategoriasVsCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Causas() As String
            Get
                Return ResourceManager.GetString("Causas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cerrado() As String
            Get
                Return ResourceManager.GetString("Cerrado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Clase() As String
            Get
                Return ResourceManager.GetString("Clase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClaseControl() As String
            Get
                Return ResourceManager.GetString("ClaseControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClaseEstudio() As String
            Get
                Return ResourceManager.GetString("ClaseEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClientesAplicacion() As String
            Get
                Return ResourceManager.GetString("ClientesAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClientesProceso() As String
            Get
                Return ResourceManager.GetString("ClientesProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Comentario() As String
            Get
                Return ResourceManager.GetString("Comentario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ComentarioBackup() As String
            Get
                Return ResourceManager.GetString("ComentarioBackup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Comentarios() As String
            Get
                Return ResourceManager.GetString("Comentarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConsecuenciasOrganizacion() As String
            Get
                Return ResourceManager.GetString("ConsecuenciasOrganizacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Contabilizacion() As String
            Get
                Return ResourceManager.GetString("Contabilizacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Control() As String
            Get
                Return ResourceManager.GetString("Control", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Controles() As String
            Get
                Return ResourceManager.GetString("Controles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ControlGuia() As String
            Get
                Return ResourceManager.GetString("ControlGuia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CorreoElectronico() As String
            Get
                Return ResourceManager.GetString("CorreoElectronico", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Costo() As String
            Get
                Return ResourceManager.GetString("Costo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostoAproximado() As String
            Get
                Return ResourceManager.GetString("CostoAproximado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostoBeneficio() As String
            Get
                Return ResourceManager.GetString("CostoBeneficio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostoControles() As String
            Get
                Return ResourceManager.GetString("CostoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostoCTL() As String
            Get
                Return ResourceManager.GetString("CostoCTL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CostoTotal() As String
            Get
                Return ResourceManager.GetString("CostoTotal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Criterio() As String
            Get
                Return ResourceManager.GetString("Criterio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CriterioActivacion() As String
            Get
                Return ResourceManager.GetString("CriterioActivacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Cronograma() As String
            Get
                Return ResourceManager.GetString("Cronograma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CS() As String
            Get
                Return ResourceManager.GetString("CS", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CuantiaML() As String
            Get
                Return ResourceManager.GetString("CuantiaML", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CuantiaRecuperada() As String
            Get
                Return ResourceManager.GetString("CuantiaRecuperada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CuantiaRecuperadaPorSeguro() As String
            Get
                Return ResourceManager.GetString("CuantiaRecuperadaPorSeguro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CumpleLaMezcla() As String
            Get
                Return ResourceManager.GetString("CumpleLaMezcla", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CumplimientoNormaPorArea() As String
            Get
                Return ResourceManager.GetString("CumplimientoNormaPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CumplimientoPorArea() As String
            Get
                Return ResourceManager.GetString("CumplimientoPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CumplimientoPorcent() As String
            Get
                Return ResourceManager.GetString("CumplimientoPorcent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property de() As String
            Get
                Return ResourceManager.GetString("de", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DebilidadControl() As String
            Get
                Return ResourceManager.GetString("DebilidadControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Debilidades() As String
            Get
                Return ResourceManager.GetString("Debilidades", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Dependencias() As String
            Get
                Return ResourceManager.GetString("Dependencias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DependenciasOrigen() As String
            Get
                Return ResourceManager.GetString("DependenciasOrigen", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Descripcion() As String
            Get
                Return ResourceManager.GetString("Descripcion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescripcionDetallada() As String
            Get
                Return ResourceManager.GetString("DescripcionDetallada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescripcionEvento() As String
            Get
                Return ResourceManager.GetString("DescripcionEvento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DescripcionIntervencion() As String
            Get
                Return ResourceManager.GetString("DescripcionIntervencion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Descubrimiento() As String
            Get
                Return ResourceManager.GetString("Descubrimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Desde() As String
            Get
                Return ResourceManager.GetString("Desde", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DespuesDeControles() As String
            Get
                Return ResourceManager.GetString("DespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DestinoInformacion() As String
            Get
                Return ResourceManager.GetString("DestinoInformacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Divisa() As String
            Get
                Return ResourceManager.GetString("Divisa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Documentacion() As String
            Get
                Return ResourceManager.GetString("Documentacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DocumentacionAplicable() As String
            Get
                Return ResourceManager.GetString("DocumentacionAplicable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DocumentacionAplicacion() As String
            Get
                Return ResourceManager.GetString("DocumentacionAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DuracionProyecto() As String
            Get
                Return ResourceManager.GetString("DuracionProyecto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Efectividad() As String
            Get
                Return ResourceManager.GetString("Efectividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EfectividadAccionesDeTratamiento() As String
            Get
                Return ResourceManager.GetString("EfectividadAccionesDeTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EfectividadAT() As String
            Get
                Return ResourceManager.GetString("EfectividadAT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Eficacia() As String
            Get
                Return ResourceManager.GetString("Eficacia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ejecutor() As String
            Get
                Return ResourceManager.GetString("Ejecutor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ElementosAuditar() As String
            Get
                Return ResourceManager.GetString("ElementosAuditar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EncargadoSupervisar() As String
            Get
                Return ResourceManager.GetString("EncargadoSupervisar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EncargadoTomarAccion() As String
            Get
                Return ResourceManager.GetString("EncargadoTomarAccion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EnEstudio() As String
            Get
                Return ResourceManager.GetString("EnEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntradasAplicacion() As String
            Get
                Return ResourceManager.GetString("EntradasAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EntradasProceso() As String
            Get
                Return ResourceManager.GetString("EntradasProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Escena() As String
            Get
                Return ResourceManager.GetString("Escena", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Escenario() As String
            Get
                Return ResourceManager.GetString("Escenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EscenarioPresentar() As String
            Get
                Return ResourceManager.GetString("EscenarioPresentar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Escenarios() As String
            Get
                Return ResourceManager.GetString("Escenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EspacioDiscoDuro() As String
            Get
                Return ResourceManager.GetString("EspacioDiscoDuro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Especificaciones() As String
            Get
                Return ResourceManager.GetString("Especificaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Estado() As String
            Get
                Return ResourceManager.GetString("Estado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EstadoAccionDeMejoramiento() As String
            Get
                Return ResourceManager.GetString("EstadoAccionDeMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EstadoAccionTratamiento() As String
            Get
                Return ResourceManager.GetString("EstadoAccionTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EstadoDeRiesgo() As String
            Get
                Return ResourceManager.GetString("EstadoDeRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EstadoRiesgo() As String
            Get
                Return ResourceManager.GetString("EstadoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Estudio() As String
            Get
                Return ResourceManager.GetString("Estudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Evaluacion() As String
            Get
                Return ResourceManager.GetString("Evaluacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EventoOperativo() As String
            Get
                Return ResourceManager.GetString("EventoOperativo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EvidenciaActivacion() As String
            Get
                Return ResourceManager.GetString("EvidenciaActivacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("ExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Externa() As String
            Get
                Return ResourceManager.GetString("Externa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Externo() As String
            Get
                Return ResourceManager.GetString("Externo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FactorCostocosteado() As String
            Get
                Return ResourceManager.GetString("FactorCostocosteado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FactorReduccion() As String
            Get
                Return ResourceManager.GetString("FactorReduccion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FCompro() As String
            Get
                Return ResourceManager.GetString("FCompro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fecha() As String
            Get
                Return ResourceManager.GetString("Fecha", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FechaCreacion() As String
            Get
                Return ResourceManager.GetString("FechaCreacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FechaDefinicion() As String
            Get
                Return ResourceManager.GetString("FechaDefinicion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FechaInicioDesarrollo() As String
            Get
                Return ResourceManager.GetString("FechaInicioDesarrollo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FechaMonitoreo() As String
            Get
                Return ResourceManager.GetString("FechaMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FechaRevision() As String
            Get
                Return ResourceManager.GetString("FechaRevision", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Fin() As String
            Get
                Return ResourceManager.GetString("Fin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Frecuencia() As String
            Get
                Return ResourceManager.GetString("Frecuencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrecuenciaAnual() As String
            Get
                Return ResourceManager.GetString("FrecuenciaAnual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrecuenciaOcurrencia() As String
            Get
                Return ResourceManager.GetString("FrecuenciaOcurrencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrecuenciaOcurrenciaAntesDeControles() As String
            Get
                Return ResourceManager.GetString("FrecuenciaOcurrenciaAntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FrecuenciaOcurrenciaDespuesDeControles() As String
            Get
                Return ResourceManager.GetString("FrecuenciaOcurrenciaDespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FSegui() As String
            Get
                Return ResourceManager.GetString("FSegui", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FuenteInformacion() As String
            Get
                Return ResourceManager.GetString("FuenteInformacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Funcionario() As String
            Get
                Return ResourceManager.GetString("Funcionario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Hallazgo() As String
            Get
                Return ResourceManager.GetString("Hallazgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Hallazgos() As String
            Get
                Return ResourceManager.GetString("Hallazgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Hasta() As String
            Get
                Return ResourceManager.GetString("Hasta", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Horas() As String
            Get
                Return ResourceManager.GetString("Horas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Id() As String
            Get
                Return ResourceManager.GetString("Id", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdAgente() As String
            Get
                Return ResourceManager.GetString("IdAgente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdAmenaza() As String
            Get
                Return ResourceManager.GetString("IdAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdArea() As String
            Get
                Return ResourceManager.GetString("IdArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdEmpresa() As String
            Get
                Return ResourceManager.GetString("IdEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdEstudio() As String
            Get
                Return ResourceManager.GetString("IdEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdMacroproceso() As String
            Get
                Return ResourceManager.GetString("IdMacroproceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdOficina() As String
            Get
                Return ResourceManager.GetString("IdOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IdRec() As String
            Get
                Return ResourceManager.GetString("IdRec", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Impacto() As String
            Get
                Return ResourceManager.GetString("Impacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImpactoAntesDeControles() As String
            Get
                Return ResourceManager.GetString("ImpactoAntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ImpactoDespuesDeControles() As String
            Get
                Return ResourceManager.GetString("ImpactoDespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Implicaciones() As String
            Get
                Return ResourceManager.GetString("Implicaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Incidentes() As String
            Get
                Return ResourceManager.GetString("Incidentes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Indicadores() As String
            Get
                Return ResourceManager.GetString("Indicadores", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IndicadoresProceso() As String
            Get
                Return ResourceManager.GetString("IndicadoresProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InformacionGeneral() As String
            Get
                Return ResourceManager.GetString("InformacionGeneral", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InformacionManeja() As String
            Get
                Return ResourceManager.GetString("InformacionManeja", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Inicio() As String
            Get
                Return ResourceManager.GetString("Inicio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Instalacion() As String
            Get
                Return ResourceManager.GetString("Instalacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Interna() As String
            Get
                Return ResourceManager.GetString("Interna", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Interno() As String
            Get
                Return ResourceManager.GetString("Interno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InternoExterno() As String
            Get
                Return ResourceManager.GetString("InternoExterno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IntervencionTerceros() As String
            Get
                Return ResourceManager.GetString("IntervencionTerceros", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property JefeProyecto() As String
            Get
                Return ResourceManager.GetString("JefeProyecto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblAtributosControl() As String
            Get
                Return ResourceManager.GetString("lblAtributosControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCriterioCuatro() As String
            Get
                Return ResourceManager.GetString("lblCriterioCuatro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCriterioDos() As String
            Get
                Return ResourceManager.GetString("lblCriterioDos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCriterioTres() As String
            Get
                Return ResourceManager.GetString("lblCriterioTres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblCriterioUno() As String
            Get
                Return ResourceManager.GetString("lblCriterioUno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Licencia() As String
            Get
                Return ResourceManager.GetString("Licencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LineaOperativa() As String
            Get
                Return ResourceManager.GetString("LineaOperativa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LineasVsCantidadEventos() As String
            Get
                Return ResourceManager.GetString("LineasVsCantidadEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LineasVsCuantia() As String
            Get
                Return ResourceManager.GetString("LineasVsCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Manejabilidad() As String
            Get
                Return ResourceManager.GetString("Manejabilidad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ManejabilidadDelRiesgo() As String
            Get
                Return ResourceManager.GetString("ManejabilidadDelRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mantenimiento() As String
            Get
                Return ResourceManager.GetString("Mantenimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MatrizCategoriasVsAgentes() As String
            Get
                Return ResourceManager.GetString("MatrizCategoriasVsAgentes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MatrizCategoriasVsAreas() As String
            Get
                Return ResourceManager.GetString("MatrizCategoriasVsAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MatrizCategoriasVsLineas() As String
            Get
                Return ResourceManager.GetString("MatrizCategoriasVsLineas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MemorandoPlaneacionAuditoria() As String
            Get
                Return ResourceManager.GetString("MemorandoPlaneacionAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MemoriaRam() As String
            Get
                Return ResourceManager.GetString("MemoriaRam", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MensajeActivacion() As String
            Get
                Return ResourceManager.GetString("MensajeActivacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MetodoSeguimiento() As String
            Get
                Return ResourceManager.GetString("MetodoSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Mezcla() As String
            Get
                Return ResourceManager.GetString("Mezcla", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property modRero() As String
            Get
                Return ResourceManager.GetString("modRero", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property modSeguridad() As String
            Get
                Return ResourceManager.GetString("modSeguridad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Modulo() As String
            Get
                Return ResourceManager.GetString("Modulo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Monitoreo() As String
            Get
                Return ResourceManager.GetString("Monitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Monitoreos() As String
            Get
                Return ResourceManager.GetString("Monitoreos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Motivo() As String
            Get
                Return ResourceManager.GetString("Motivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MotivosDelEstado() As String
            Get
                Return ResourceManager.GetString("MotivosDelEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MuyAlto() As String
            Get
                Return ResourceManager.GetString("MuyAlto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property N() As String
            Get
                Return ResourceManager.GetString("N", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NivelRiesgo() As String
            Get
                Return ResourceManager.GetString("NivelRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoCumple() As String
            Get
                Return ResourceManager.GetString("NoCumple", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombeEfectividad() As String
            Get
                Return ResourceManager.GetString("NombeEfectividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreAmenaza() As String
            Get
                Return ResourceManager.GetString("NombreAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreAplicacion() As String
            Get
                Return ResourceManager.GetString("NombreAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreArea() As String
            Get
                Return ResourceManager.GetString("NombreArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreBackup() As String
            Get
                Return ResourceManager.GetString("NombreBackup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreCargo() As String
            Get
                Return ResourceManager.GetString("NombreCargo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreClase() As String
            Get
                Return ResourceManager.GetString("NombreClase", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreEmpresa() As String
            Get
                Return ResourceManager.GetString("NombreEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreEmpresaShort() As String
            Get
                Return ResourceManager.GetString("NombreEmpresaShort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreEstudio() As String
            Get
                Return ResourceManager.GetString("NombreEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreEstudioCompleto() As String
            Get
                Return ResourceManager.GetString("NombreEstudioCompleto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreMacroproceso() As String
            Get
                Return ResourceManager.GetString("NombreMacroproceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreOficina() As String
            Get
                Return ResourceManager.GetString("NombreOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreProceso() As String
            Get
                Return ResourceManager.GetString("NombreProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreRango() As String
            Get
                Return ResourceManager.GetString("NombreRango", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreTipo() As String
            Get
                Return ResourceManager.GetString("NombreTipo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NombreZonaGeografica() As String
            Get
                Return ResourceManager.GetString("NombreZonaGeografica", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoRazonable() As String
            Get
                Return ResourceManager.GetString("NoRazonable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NormaGuia() As String
            Get
                Return ResourceManager.GetString("NormaGuia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Normas() As String
            Get
                Return ResourceManager.GetString("Normas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NormatividadRige() As String
            Get
                Return ResourceManager.GetString("NormatividadRige", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NumeroAmenazas() As String
            Get
                Return ResourceManager.GetString("NumeroAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NumVeces() As String
            Get
                Return ResourceManager.GetString("NumVeces", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Objetivo() As String
            Get
                Return ResourceManager.GetString("Objetivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Objetivos() As String
            Get
                Return ResourceManager.GetString("Objetivos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ObjetivosAplicacion() As String
            Get
                Return ResourceManager.GetString("ObjetivosAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ObjetivosAuditoria() As String
            Get
                Return ResourceManager.GetString("ObjetivosAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ObjetivosControl() As String
            Get
                Return ResourceManager.GetString("ObjetivosControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ObjetivosProceso() As String
            Get
                Return ResourceManager.GetString("ObjetivosProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Observaciones() As String
            Get
                Return ResourceManager.GetString("Observaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Oficina() As String
            Get
                Return ResourceManager.GetString("Oficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Oficinas() As String
            Get
                Return ResourceManager.GetString("Oficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Operacion() As String
            Get
                Return ResourceManager.GetString("Operacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property OrigenSistema() As String
            Get
                Return ResourceManager.GetString("OrigenSistema", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PAE() As String
            Get
                Return ResourceManager.GetString("PAE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PAEDC() As String
            Get
                Return ResourceManager.GetString("PAEDC", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Pagina() As String
            Get
                Return ResourceManager.GetString("Pagina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Participantes() As String
            Get
                Return ResourceManager.GetString("Participantes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PE() As String
            Get
                Return ResourceManager.GetString("PE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PerdidaSimple() As String
            Get
                Return ResourceManager.GetString("PerdidaSimple", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Periodo() As String
            Get
                Return ResourceManager.GetString("Periodo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PeriodoTiempo() As String
            Get
                Return ResourceManager.GetString("PeriodoTiempo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcAporte() As String
            Get
                Return ResourceManager.GetString("PorcAporte", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcCumplimiento() As String
            Get
                Return ResourceManager.GetString("PorcCumplimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcCumplimientoNorma() As String
            Get
                Return ResourceManager.GetString("PorcCumplimientoNorma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcCumplimientoReq() As String
            Get
                Return ResourceManager.GetString("PorcCumplimientoReq", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Porcentaje() As String
            Get
                Return ResourceManager.GetString("Porcentaje", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcentajeCumplimiento() As String
            Get
                Return ResourceManager.GetString("PorcentajeCumplimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcentajePE() As String
            Get
                Return ResourceManager.GetString("PorcentajePE", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcentajeRR() As String
            Get
                Return ResourceManager.GetString("PorcentajeRR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcFactorCosteado() As String
            Get
                Return ResourceManager.GetString("PorcFactorCosteado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcFactorDeReduccion() As String
            Get
                Return ResourceManager.GetString("PorcFactorDeReduccion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorcFactorExposicion() As String
            Get
                Return ResourceManager.GetString("PorcFactorExposicion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PorIncump() As String
            Get
                Return ResourceManager.GetString("PorIncump", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Prio() As String
            Get
                Return ResourceManager.GetString("Prio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Prioridad() As String
            Get
                Return ResourceManager.GetString("Prioridad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Probabilidad() As String
            Get
                Return ResourceManager.GetString("Probabilidad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProbabilidadAntesDeControles() As String
            Get
                Return ResourceManager.GetString("ProbabilidadAntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProbabilidadDespuesDeControles() As String
            Get
                Return ResourceManager.GetString("ProbabilidadDespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcesamientoEnLinea() As String
            Get
                Return ResourceManager.GetString("ProcesamientoEnLinea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcesamientoPorLotes() As String
            Get
                Return ResourceManager.GetString("ProcesamientoPorLotes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Proceso() As String
            Get
                Return ResourceManager.GetString("Proceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property procesoApoyo() As String
            Get
                Return ResourceManager.GetString("procesoApoyo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcesoInicia() As String
            Get
                Return ResourceManager.GetString("ProcesoInicia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcesoNegocioApoya() As String
            Get
                Return ResourceManager.GetString("ProcesoNegocioApoya", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Procesos() As String
            Get
                Return ResourceManager.GetString("Procesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProcesoTermina() As String
            Get
                Return ResourceManager.GetString("ProcesoTermina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioAgente() As String
            Get
                Return ResourceManager.GetString("PromedioAgente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioArea() As String
            Get
                Return ResourceManager.GetString("PromedioArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioCategoria() As String
            Get
                Return ResourceManager.GetString("PromedioCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioDependencia() As String
            Get
                Return ResourceManager.GetString("PromedioDependencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioEscenario() As String
            Get
                Return ResourceManager.GetString("PromedioEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioPorClaseControl() As String
            Get
                Return ResourceManager.GetString("PromedioPorClaseControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PromedioSegmento() As String
            Get
                Return ResourceManager.GetString("PromedioSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProteccionExistente() As String
            Get
                Return ResourceManager.GetString("ProteccionExistente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProveedoresAplicacion() As String
            Get
                Return ResourceManager.GetString("ProveedoresAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProveedoresProceso() As String
            Get
                Return ResourceManager.GetString("ProveedoresProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Provision() As String
            Get
                Return ResourceManager.GetString("Provision", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ProvisionUtilizada() As String
            Get
                Return ResourceManager.GetString("ProvisionUtilizada", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PuntoInstalacion() As String
            Get
                Return ResourceManager.GetString("PuntoInstalacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PuntoMedio() As String
            Get
                Return ResourceManager.GetString("PuntoMedio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RangoCuantia() As String
            Get
                Return ResourceManager.GetString("RangoCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RangoDePerdida() As String
            Get
                Return ResourceManager.GetString("RangoDePerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RangoPerdida() As String
            Get
                Return ResourceManager.GetString("RangoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RangoPerdidaAntesDeControles() As String
            Get
                Return ResourceManager.GetString("RangoPerdidaAntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RangoPerdidaDespuesDeControles() As String
            Get
                Return ResourceManager.GetString("RangoPerdidaDespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Razonable() As String
            Get
                Return ResourceManager.GetString("Razonable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Recomendacion() As String
            Get
                Return ResourceManager.GetString("Recomendacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Recomendaciones() As String
            Get
                Return ResourceManager.GetString("Recomendaciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RecursosProceso() As String
            Get
                Return ResourceManager.GetString("RecursosProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesDeMejoramiento() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesDeMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesDeTratamiento() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesDeTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesMejoramientoAgrupadaArea() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesMejoramientoAgrupadaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesMejoramientoBcp() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesMejoramientoBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesTratamiento() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAccionesTratamientoAgrupadaArea() As String
            Get
                Return ResourceManager.GetString("ReporteAccionesTratamientoAgrupadaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteActividadesClave() As String
            Get
                Return ResourceManager.GetString("ReporteActividadesClave", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteActivoImpactado() As String
            Get
                Return ResourceManager.GetString("ReporteActivoImpactado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAgentesGeneradores() As String
            Get
                Return ResourceManager.GetString("ReporteAgentesGeneradores", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazaControl() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazaControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasAgenteGenerador() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasAgenteGenerador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasDependencia() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasDependencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasDependenciasEscenarios() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasDependenciasEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasEscenariosCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasEscenariosCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasEscenariosDependencias() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasEscenariosDependencias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasPorCategoriaEnEstudio() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasPorCategoriaEnEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasPorRangoDePerdida() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasPorRangoDePerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasPosiblesPorRiesgoCritico() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasPosiblesPorRiesgoCritico", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasQueRequierenAccionesDeMejoramiento() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasQueRequierenAccionesDeMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasRiesgosDependencias() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasRiesgosDependencias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasSegmento() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento() As String
            Get
                Return ResourceManager.GetString("ReporteAmenazasSinControlesPendientesDeImplantarAccionesDeTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAnalisisEventoPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteAnalisisEventoPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAnalisisEventoPorProceso() As String
            Get
                Return ResourceManager.GetString("ReporteAnalisisEventoPorProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual() As String
            Get
                Return ResourceManager.GetString("ReporteAreasYOficinasSeleccionadasEnElMonitoreoActual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles() As String
            Get
                Return ResourceManager.GetString("ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCaracterizacionAplicacion() As String
            Get
                Return ResourceManager.GetString("ReporteCaracterizacionAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCaracterizacionProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteCaracterizacionProcesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCargos() As String
            Get
                Return ResourceManager.GetString("ReporteCargos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCategoriasRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteCategoriasRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteProcesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteConsultaMonitoreo() As String
            Get
                Return ResourceManager.GetString("ReporteConsultaMonitoreo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteControles() As String
            Get
                Return ResourceManager.GetString("ReporteControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales() As String
            Get
                Return ResourceManager.GetString("ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteControlesManualesEjecutadosPorAreasOrganizacionales() As String
            Get
                Return ResourceManager.GetString("ReporteControlesManualesEjecutadosPorAreasOrganizacionales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteControlesQueSatisfacenObjetivosDeControl() As String
            Get
                Return ResourceManager.GetString("ReporteControlesQueSatisfacenObjetivosDeControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCostoBeneficioControlesPorAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteCostoBeneficioControlesPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCostoControlesEnEstudio() As String
            Get
                Return ResourceManager.GetString("ReporteCostoControlesEnEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCostoControlesPorAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteCostoControlesPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCostoEfectividadDeLosControles() As String
            Get
                Return ResourceManager.GetString("ReporteCostoEfectividadDeLosControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesAreaOrganizacional() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesAreaOrganizacional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesEnElEGR() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesEnElEGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesEscenarioRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesEscenarioRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalObjetivoControl() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalObjetivoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesPorAreaOrganizacionalYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesPorEscenarioAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesPorEscenarioAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCuantificacionAlcanceControlesPorEscenarioObjetivoControl() As String
            Get
                Return ResourceManager.GetString("ReporteCuantificacionAlcanceControlesPorEscenarioObjetivoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplControlesPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteCumplControlesPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplControlesPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteCumplControlesPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplControlesPorEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteCumplControlesPorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplControlesPorOficina() As String
            Get
                Return ResourceManager.GetString("ReporteCumplControlesPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplNormasPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteCumplNormasPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteCumplNormasPorOficina() As String
            Get
                Return ResourceManager.GetString("ReporteCumplNormasPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteDebilidadControlPorEscenarioAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteDebilidadControlPorEscenarioAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteDocumentacionAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteDocumentacionAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEmpresas() As String
            Get
                Return ResourceManager.GetString("ReporteEmpresas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEscenarioObjetivo() As String
            Get
                Return ResourceManager.GetString("ReporteEscenarioObjetivo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEscenarios() As String
            Get
                Return ResourceManager.GetString("ReporteEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEscenariosObjetivosControl() As String
            Get
                Return ResourceManager.GetString("ReporteEscenariosObjetivosControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEspecificacionDeControles() As String
            Get
                Return ResourceManager.GetString("ReporteEspecificacionDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasControlesPorClaseEstudio() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasControlesPorClaseEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasControlesPorTipoEstudio() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasControlesPorTipoEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasObjetivosControlEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasObjetivosControlEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorClaseControlArea() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorClaseControlArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorClaseControlEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorClaseControlEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorClaseControlRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorClaseControlRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorEstadoAccionMejoramiento() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorEstadoAccionMejoramiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorEstadoAccionTratamiento() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorEstadoAccionTratamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorTipoControlArea() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorTipoControlArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorTipoControlEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorTipoControlEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstadisticasPorTipoControlRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteEstadisticasPorTipoControlRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEstudios() As String
            Get
                Return ResourceManager.GetString("ReporteEstudios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionAmenazasDespuesDeControlesAgrupadoPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionAmenazasPorAgente() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionAmenazasPorAgente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionAmenazasPorSegmento() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionAmenazasPorSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionDeProteccionExistentePorAreaYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionDeProteccionExistentePorEscenarioYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteEvaluacionDeProteccionExistentePorOficinaYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteFichaTecnicaAplicacion() As String
            Get
                Return ResourceManager.GetString("ReporteFichaTecnicaAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteFrecuenciaAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteFrecuenciaAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteFuncionarios() As String
            Get
                Return ResourceManager.GetString("ReporteFuncionarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGeneralDeEvaluacionDespuesDeControles1() As String
            Get
                Return ResourceManager.GetString("ReporteGeneralDeEvaluacionDespuesDeControles1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGeneralDeEvaluacionDespuesDeControles2() As String
            Get
                Return ResourceManager.GetString("ReporteGeneralDeEvaluacionDespuesDeControles2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeAutoaseguramientoDeControlesDiligenciadaPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeAutoaseguramientoDeControlesDiligenciadaPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeAutoaseguramientoDeControlesPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeAutoaseguramientoDeControlesPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplControlesDeControlesDiligenciadaPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplControlesDeControlesDiligenciadaPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoDeControlesPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoDeControlesPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoDeReqDiligenciadaPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoDeReqDiligenciadaPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoDeReqPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoDeReqPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoNormasPorAreaBCP() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoNormasPorAreaBCP", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoNormasPorAreaRERO() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoNormasPorAreaRERO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaDeCumplimientoNormasPorAreaSGR() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaDeCumplimientoNormasPorAreaSGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteGuiaParaIdentificarAplicacionControlesPorEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteGuiaParaIdentificarAplicacionControlesPorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHallazgosAuditoriaCumplControles() As String
            Get
                Return ResourceManager.GetString("ReporteHallazgosAuditoriaCumplControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistorialBackups() As String
            Get
                Return ResourceManager.GetString("ReporteHistorialBackups", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorActividad() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorActividadExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorActividadExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorAreaExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorAreaExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorCategoriaExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorCategoriaExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorOficina() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorTipoArea() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoBcpPorTipoAreaExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoBcpPorTipoAreaExpoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoPorAreas() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoPorAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoPorCategoriasDeRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoPorCategoriasDeRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoPorEscenarios() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoPorEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteHistoricoMonitoreoPorOficinas() As String
            Get
                Return ResourceManager.GetString("ReporteHistoricoMonitoreoPorOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteIdentificacionControlesPorAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteIdentificacionControlesPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteIncumplimientosPorAreaOrganizacional() As String
            Get
                Return ResourceManager.GetString("ReporteIncumplimientosPorAreaOrganizacional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteInformeAuditoria() As String
            Get
                Return ResourceManager.GetString("ReporteInformeAuditoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteInformeAuditoriaParaNormas() As String
            Get
                Return ResourceManager.GetString("ReporteInformeAuditoriaParaNormas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListaControlesEstudio() As String
            Get
                Return ResourceManager.GetString("ReporteListaControlesEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListaControlesPorAreaOrganizacional() As String
            Get
                Return ResourceManager.GetString("ReporteListaControlesPorAreaOrganizacional", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListaControlesPorCategoriaRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteListaControlesPorCategoriaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListaControlesPorEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteListaControlesPorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListadoGeneralAmenazasSeleccionadas() As String
            Get
                Return ResourceManager.GetString("ReporteListadoGeneralAmenazasSeleccionadas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteListaGeneralesDeControles() As String
            Get
                Return ResourceManager.GetString("ReporteListaGeneralesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteLocalizacionAmenazasAreasVsCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteLocalizacionAmenazasAreasVsCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteLocalizacionAmenazasEscenariosVsAreas() As String
            Get
                Return ResourceManager.GetString("ReporteLocalizacionAmenazasEscenariosVsAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteLocalizacionAmenazasEscenariosVsCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteLocalizacionAmenazasEscenariosVsCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMacroprocesos() As String
            Get
                Return ResourceManager.GetString("ReporteMacroprocesos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoCategoriasVsActividad() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoCategoriasVsActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoCategoriasVsArea() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoCategoriasVsArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoCategoriasVsTiposArea() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoCategoriasVsTiposArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoReqVsActividad() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoReqVsActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoReqVsArea() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoReqVsArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizExpoRiesgoReqVsTipoArea() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizExpoRiesgoReqVsTipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizRelacionAreaCategoriasRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizRelacionAreaCategoriasRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizRelacionEscenarioAreasOrganizacionales() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizRelacionEscenarioAreasOrganizacionales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMatrizRelacionEscenarioCategoriasRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteMatrizRelacionEscenarioCategoriasRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteMonitoreoAmenazaArea() As String
            Get
                Return ResourceManager.GetString("ReporteMonitoreoAmenazaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteObjetivosControl() As String
            Get
                Return ResourceManager.GetString("ReporteObjetivosControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteObjetivosControlEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteObjetivosControlEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteObjetivosControlPorEscenarioDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteObjetivosControlPorEscenarioDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteOficinas() As String
            Get
                Return ResourceManager.GetString("ReporteOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEEscenarioAmenazaSinControl() As String
            Get
                Return ResourceManager.GetString("ReportePEEscenarioAmenazaSinControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo() As String
            Get
                Return ResourceManager.GetString("ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorArea() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorAreaNivel2() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorAreaNivel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorAreaNivel3() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorAreaNivel3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorCategoriaRiesgo() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorCategoriaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel2() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel3() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorCategoriaRiesgoNivel3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorEscenario() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorEscenarioNivel2() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorEscenarioNivel2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePerfilRiesgosInherentePorEscenarioNivel3() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgosInherentePorEscenarioNivel3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorActividad() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorActividadAndArea() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorActividadAndArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorActividadAndCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorActividadAndCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorArea() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorAreaAndActividad() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorAreaAndActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorAreaAndCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorAreaAndCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorCategoriaAndActividad() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorCategoriaAndActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorCategoriaAndArea() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorCategoriaAndArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorOficina() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorOficinaAndActividad() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorOficinaAndActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorOficinaAndCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorOficinaAndCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorTipoAreaAndActividad() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorTipoAreaAndActividad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorTipoAreaAndCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorTipoAreaAndCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePEyRRPorTipoAreaBcp() As String
            Get
                Return ResourceManager.GetString("ReportePEyRRPorTipoAreaBcp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePlaneacionDelSeguimiento() As String
            Get
                Return ResourceManager.GetString("ReportePlaneacionDelSeguimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportePlaneacionSeguimientoAccionMejora() As String
            Get
                Return ResourceManager.GetString("ReportePlaneacionSeguimientoAccionMejora", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistentePorAreaOrganizacionalYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistentePorAreaOrganizacionalYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistentePorCategoriaDeRiesgoYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistentePorCategoriaDeRiesgoYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistentePorEscenarioYAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistentePorEscenarioYAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistenteYRiesgoResidualSAPEPorArea() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistenteYRiesgoResidualSAPEPorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistenteYRiesgoResidualSAPEPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRangosPerdida() As String
            Get
                Return ResourceManager.GetString("ReporteRangosPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRastrosCambios() As String
            Get
                Return ResourceManager.GetString("ReporteRastrosCambios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRelacionActividadArea() As String
            Get
                Return ResourceManager.GetString("ReporteRelacionActividadArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRelacionActividadRequerimiento() As String
            Get
                Return ResourceManager.GetString("ReporteRelacionActividadRequerimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRelacionCategoriaRequerimiento() As String
            Get
                Return ResourceManager.GetString("ReporteRelacionCategoriaRequerimiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRelacionTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("ReporteRelacionTipoAreaArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRequerimientosAVerificar() As String
            Get
                Return ResourceManager.GetString("ReporteRequerimientosAVerificar", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenDeIncumplimientosPorDependenciaMotivoControles() As String
            Get
                Return ResourceManager.GetString("ReporteResumenDeIncumplimientosPorDependenciaMotivoControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenEvaluacionAmenazasPorAgenteYSegmento() As String
            Get
                Return ResourceManager.GetString("ReporteResumenEvaluacionAmenazasPorAgenteYSegmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorAreas() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorAreas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorAreasDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorAreasDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategorias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYArea() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYAreaDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYAreaDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYArea() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYAreaDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYAreaDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorEscenarios() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorEscenarios", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorEscenariosDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorEscenariosDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYArea() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetallado() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetallado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetalle() As String
            Get
                Return ResourceManager.GetString("ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYAreaDetalle", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoResidualYProteccionExistentePorArea() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoResidualYProteccionExistentePorArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoResidualYProteccionExistentePorAreaPromedio() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoResidualYProteccionExistentePorAreaPromedio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoResidualYProteccionExistentePorEscenario() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoResidualYProteccionExistentePorEscenario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgoResidualYProteccionExistentePorOficina() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgoResidualYProteccionExistentePorOficina", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgosAplicablesAlEGR() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgosAplicablesAlEGR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgosInherentePorAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgosInherentePorAmenaza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgosInherentePorAreaRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgosInherentePorAreaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgosInherentePorCategoriaRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgosInherentePorCategoriaRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteRiesgosInherentePorEscenarioRiesgo() As String
            Get
                Return ResourceManager.GetString("ReporteRiesgosInherentePorEscenarioRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteSegmentos() As String
            Get
                Return ResourceManager.GetString("ReporteSegmentos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteSeguimientoAccionesTratamientoPorEstado() As String
            Get
                Return ResourceManager.GetString("ReporteSeguimientoAccionesTratamientoPorEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteSeguimientodeAccionesDeMejoramientoPorEstado() As String
            Get
                Return ResourceManager.GetString("ReporteSeguimientodeAccionesDeMejoramientoPorEstado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteTipoImpacto() As String
            Get
                Return ResourceManager.GetString("ReporteTipoImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteTiposDeArea() As String
            Get
                Return ResourceManager.GetString("ReporteTiposDeArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReporteVulnerabilidad() As String
            Get
                Return ResourceManager.GetString("ReporteVulnerabilidad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequerimientoGuia() As String
            Get
                Return ResourceManager.GetString("RequerimientoGuia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Requerimientos() As String
            Get
                Return ResourceManager.GetString("Requerimientos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequisitosLegales() As String
            Get
                Return ResourceManager.GetString("RequisitosLegales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequisitosParaClientes() As String
            Get
                Return ResourceManager.GetString("RequisitosParaClientes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequisitosParaEmpresa() As String
            Get
                Return ResourceManager.GetString("RequisitosParaEmpresa", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequisitosPorCumplir() As String
            Get
                Return ResourceManager.GetString("RequisitosPorCumplir", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RevisadoCon() As String
            Get
                Return ResourceManager.GetString("RevisadoCon", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Riesgo() As String
            Get
                Return ResourceManager.GetString("Riesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoAntesControles() As String
            Get
                Return ResourceManager.GetString("RiesgoAntesControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoAntesDeControles() As String
            Get
                Return ResourceManager.GetString("RiesgoAntesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoDespuesControles() As String
            Get
                Return ResourceManager.GetString("RiesgoDespuesControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoDespuesDeControles() As String
            Get
                Return ResourceManager.GetString("RiesgoDespuesDeControles", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoInherente() As String
            Get
                Return ResourceManager.GetString("RiesgoInherente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoPuro() As String
            Get
                Return ResourceManager.GetString("RiesgoPuro", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RiesgoResidual() As String
            Get
                Return ResourceManager.GetString("RiesgoResidual", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Riesgos() As String
            Get
                Return ResourceManager.GetString("Riesgos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RR() As String
            Get
                Return ResourceManager.GetString("RR", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property S() As String
            Get
                Return ResourceManager.GetString("S", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaldoProvision() As String
            Get
                Return ResourceManager.GetString("SaldoProvision", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalidasAplicacion() As String
            Get
                Return ResourceManager.GetString("SalidasAplicacion", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalidasProceso() As String
            Get
                Return ResourceManager.GetString("SalidasProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SAV() As String
            Get
                Return ResourceManager.GetString("SAV", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Segmento() As String
            Get
                Return ResourceManager.GetString("Segmento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Segmentos() As String
            Get
                Return ResourceManager.GetString("Segmentos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SeUtiliza() As String
            Get
                Return ResourceManager.GetString("SeUtiliza", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Si() As String
            Get
                Return ResourceManager.GetString("Si", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SiCumple() As String
            Get
                Return ResourceManager.GetString("SiCumple", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SignificadoRI() As String
            Get
                Return ResourceManager.GetString("SignificadoRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SistemaOperativo() As String
            Get
                Return ResourceManager.GetString("SistemaOperativo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SoftwareCliente() As String
            Get
                Return ResourceManager.GetString("SoftwareCliente", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SoftwareRed() As String
            Get
                Return ResourceManager.GetString("SoftwareRed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Supervisor() As String
            Get
                Return ResourceManager.GetString("Supervisor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Terminado() As String
            Get
                Return ResourceManager.GetString("Terminado", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TieneOficinas() As String
            Get
                Return ResourceManager.GetString("TieneOficinas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Tipo() As String
            Get
                Return ResourceManager.GetString("Tipo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoArea() As String
            Get
                Return ResourceManager.GetString("TipoArea", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoControl() As String
            Get
                Return ResourceManager.GetString("TipoControl", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoEstudio() As String
            Get
                Return ResourceManager.GetString("TipoEstudio", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoImpacto() As String
            Get
                Return ResourceManager.GetString("TipoImpacto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoPerdida() As String
            Get
                Return ResourceManager.GetString("TipoPerdida", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoProcesador() As String
            Get
                Return ResourceManager.GetString("TipoProcesador", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoProcesamiento() As String
            Get
                Return ResourceManager.GetString("TipoProcesamiento", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoProceso() As String
            Get
                Return ResourceManager.GetString("TipoProceso", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoRiesgo() As String
            Get
                Return ResourceManager.GetString("TipoRiesgo", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TiposVsCantidadEventos() As String
            Get
                Return ResourceManager.GetString("TiposVsCantidadEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TiposVsCuantia() As String
            Get
                Return ResourceManager.GetString("TiposVsCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TipoUsuario() As String
            Get
                Return ResourceManager.GetString("TipoUsuario", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Total() As String
            Get
                Return ResourceManager.GetString("Total", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalAcciones() As String
            Get
                Return ResourceManager.GetString("TotalAcciones", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalAmenazas() As String
            Get
                Return ResourceManager.GetString("TotalAmenazas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalCuantia() As String
            Get
                Return ResourceManager.GetString("TotalCuantia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalEventos() As String
            Get
                Return ResourceManager.GetString("TotalEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalEventosO() As String
            Get
                Return ResourceManager.GetString("TotalEventosO", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TotalHoras() As String
            Get
                Return ResourceManager.GetString("TotalHoras", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UsuarioRealizoBackup() As String
            Get
                Return ResourceManager.GetString("UsuarioRealizoBackup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UtilizacionProvisionPorCategoria() As String
            Get
                Return ResourceManager.GetString("UtilizacionProvisionPorCategoria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Valor() As String
            Get
                Return ResourceManager.GetString("Valor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValorFinal() As String
            Get
                Return ResourceManager.GetString("ValorFinal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValorInicial() As String
            Get
                Return ResourceManager.GetString("ValorInicial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValorRI() As String
            Get
                Return ResourceManager.GetString("ValorRI", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValorTotalActImpactados() As String
            Get
                Return ResourceManager.GetString("ValorTotalActImpactados", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VecesAno() As String
            Get
                Return ResourceManager.GetString("VecesAno", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Vulnerabilidad() As String
            Get
                Return ResourceManager.GetString("Vulnerabilidad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Zona() As String
            Get
                Return ResourceManager.GetString("Zona", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ZonasVsCantidadEventos() As String
            Get
                Return ResourceManager.GetString("ZonasVsCantidadEventos", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ZonasVsCuantia() As String
            Get
                Return ResourceManager.GetString("ZonasVsCuantia", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
