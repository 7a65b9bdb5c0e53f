Namespace Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "9.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class TituloPaginas
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.TituloPaginas", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Copia de seguridad.
        '''</summary>
        Friend Shared ReadOnly Property CopiaSeguridad() As String
            Get
                Return ResourceManager.GetString("CopiaSeguridad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to En estudio.
        '''</summary>
        Friend Shared ReadOnly Property mnEstudio() As String
            Get
                Return ResourceManager.GetString("mnEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Pendiente.
        '''</summary>
        Friend Shared ReadOnly Property mnPendiente() As String
            Get
                Return ResourceManager.GetString("mnPendiente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Terminada.
        '''</summary>
        Friend Shared ReadOnly Property mnTerminado() As String
            Get
                Return ResourceManager.GetString("mnTerminado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Acciones.
        '''</summary>
        Friend Shared ReadOnly Property TitAccion() As String
            Get
                Return ResourceManager.GetString("TitAccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Consulta de las acciones de mejora del monitoreo del período anterior.
        '''</summary>
        Friend Shared ReadOnly Property TitAccionMejMonAnterior() As String
            Get
                Return ResourceManager.GetString("TitAccionMejMonAnterior", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Actividades Críticas.
        '''</summary>
        Friend Shared ReadOnly Property TitActividadCritica() As String
            Get
                Return ResourceManager.GetString("TitActividadCritica", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Grupos de Activos.
        '''</summary>
        Friend Shared ReadOnly Property TitActivos() As String
            Get
                Return ResourceManager.GetString("TitActivos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Administración de empresas.
        '''</summary>
        Friend Shared ReadOnly Property TitAdministrarEmpresa() As String
            Get
                Return ResourceManager.GetString("TitAdministrarEmpresa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Agentes Generadores de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitAgentes() As String
            Get
                Return ResourceManager.GetString("TitAgentes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Alcance de Controles en Seguridad Informática.
        '''</summary>
        Friend Shared ReadOnly Property TitAlcanceControles() As String
            Get
                Return ResourceManager.GetString("TitAlcanceControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Alcance de controles para el área.
        '''</summary>
        Friend Shared ReadOnly Property TitAlcanceControlesAreas() As String
            Get
                Return ResourceManager.GetString("TitAlcanceControlesAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Alcance de Controles Por Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitAlcanceControlesEscenarios() As String
            Get
                Return ResourceManager.GetString("TitAlcanceControlesEscenarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Determinar el alcance de controles para el estudio.
        '''</summary>
        Friend Shared ReadOnly Property TitAlcanceControlesEstudio() As String
            Get
                Return ResourceManager.GetString("TitAlcanceControlesEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitAmenazas() As String
            Get
                Return ResourceManager.GetString("TitAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Amenazas  por segmento.
        '''</summary>
        Friend Shared ReadOnly Property TitAmenazasSegmentos() As String
            Get
                Return ResourceManager.GetString("TitAmenazasSegmentos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Amenazas Sin Controles.
        '''</summary>
        Friend Shared ReadOnly Property TitAmenazasSinControles() As String
            Get
                Return ResourceManager.GetString("TitAmenazasSinControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis Costo/Beneficio de los Controles por Escenario.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisCostoBeneficioControles() As String
            Get
                Return ResourceManager.GetString("TitAnalisisCostoBeneficioControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis de Costo/Efectividad de los Controles Alternativos.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisCostoEfectividadControles() As String
            Get
                Return ResourceManager.GetString("TitAnalisisCostoEfectividadControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis matricial de eventos de riesgo operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisEvento() As String
            Get
                Return ResourceManager.GetString("TitAnalisisEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis matricial de eventos de riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisEventoParteDos() As String
            Get
                Return ResourceManager.GetString("TitAnalisisEventoParteDos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis Matricial de Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisEventoParteUno() As String
            Get
                Return ResourceManager.GetString("TitAnalisisEventoParteUno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis de hallazgos de auditoria.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisHallazgos() As String
            Get
                Return ResourceManager.GetString("TitAnalisisHallazgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Análisis de Incumplimiento en Áreas y Cargos de la Empresa.
        '''</summary>
        Friend Shared ReadOnly Property TitAnalisisIncumplimientos() As String
            Get
                Return ResourceManager.GetString("TitAnalisisIncumplimientos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Áreas.
        '''</summary>
        Friend Shared ReadOnly Property TitAreas() As String
            Get
                Return ResourceManager.GetString("TitAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Áreas de Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitAreasDeAuditoria() As String
            Get
                Return ResourceManager.GetString("TitAreasDeAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Asignación de Pesos por Tipo de Evento.
        '''</summary>
        Friend Shared ReadOnly Property TitAsignarPesos() As String
            Get
                Return ResourceManager.GetString("TitAsignarPesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitAuditoria() As String
            Get
                Return ResourceManager.GetString("TitAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Caracterización de la Aplicación.
        '''</summary>
        Friend Shared ReadOnly Property TitCaracterizacionAplicacion() As String
            Get
                Return ResourceManager.GetString("TitCaracterizacionAplicacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Caracterización del Proceso.
        '''</summary>
        Friend Shared ReadOnly Property TitCaracterizacionProceso() As String
            Get
                Return ResourceManager.GetString("TitCaracterizacionProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cargar Datos.
        '''</summary>
        Friend Shared ReadOnly Property TitCargarDatos() As String
            Get
                Return ResourceManager.GetString("TitCargarDatos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cargos.
        '''</summary>
        Friend Shared ReadOnly Property TitCargos() As String
            Get
                Return ResourceManager.GetString("TitCargos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Categorías.
        '''</summary>
        Friend Shared ReadOnly Property TitCategorias() As String
            Get
                Return ResourceManager.GetString("TitCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Categorías Identificadas y Clasificación por Distribución.
        '''</summary>
        Friend Shared ReadOnly Property TitCategoriasEstudio() As String
            Get
                Return ResourceManager.GetString("TitCategoriasEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Código de Carga Máxima Aplicable a la RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitCodigCargaMasimaRERO() As String
            Get
                Return ResourceManager.GetString("TitCodigCargaMasimaRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Comunicación de Resultados.
        '''</summary>
        Friend Shared ReadOnly Property TitComunicacionResultados() As String
            Get
                Return ResourceManager.GetString("TitComunicacionResultados", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Configuración.
        '''</summary>
        Friend Shared ReadOnly Property TitConfiguracion() As String
            Get
                Return ResourceManager.GetString("TitConfiguracion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Configuración de Funcionarios.
        '''</summary>
        Friend Shared ReadOnly Property TitConfiguracionFuncionarios() As String
            Get
                Return ResourceManager.GetString("TitConfiguracionFuncionarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Consolidado del Perfil de Riesgos.
        '''</summary>
        Friend Shared ReadOnly Property TitConsolidadoPerfilRiesgo() As String
            Get
                Return ResourceManager.GetString("TitConsolidadoPerfilRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Consolidado de reportes para el área.
        '''</summary>
        Friend Shared ReadOnly Property TitConsolidadoReportes() As String
            Get
                Return ResourceManager.GetString("TitConsolidadoReportes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Consulta de Monitoreo.
        '''</summary>
        Friend Shared ReadOnly Property TitConsultaMonitoreo() As String
            Get
                Return ResourceManager.GetString("TitConsultaMonitoreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Controles y Alternativas.
        '''</summary>
        Friend Shared ReadOnly Property TitControles() As String
            Get
                Return ResourceManager.GetString("TitControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Costos de los Controles por Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitCostoControles() As String
            Get
                Return ResourceManager.GetString("TitCostoControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cuenta PUC.
        '''</summary>
        Friend Shared ReadOnly Property TitCuentaPuc() As String
            Get
                Return ResourceManager.GetString("TitCuentaPuc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de controles por amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplControlesAmenaza() As String
            Get
                Return ResourceManager.GetString("TitCumplControlesAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de Controles en Áreas y/o Procesos.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplControlesArea() As String
            Get
                Return ResourceManager.GetString("TitCumplControlesArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de control por categoria.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplControlesCategoria() As String
            Get
                Return ResourceManager.GetString("TitCumplControlesCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de Controles por Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplControlesEscenario() As String
            Get
                Return ResourceManager.GetString("TitCumplControlesEscenario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de controles en la Oficina.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplControlesOficina() As String
            Get
                Return ResourceManager.GetString("TitCumplControlesOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de las Normas Internacionales en el Área.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplNormasArea() As String
            Get
                Return ResourceManager.GetString("TitCumplNormasArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de Normas por Capítulo.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplNormasCap() As String
            Get
                Return ResourceManager.GetString("TitCumplNormasCap", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Cumplimiento de las Norma Internacionales en la Oficina.
        '''</summary>
        Friend Shared ReadOnly Property TitCumplNormasOficina() As String
            Get
                Return ResourceManager.GetString("TitCumplNormasOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Debilidades vs. Amenazas Potenciales  (Risk  Assessment).
        '''</summary>
        Friend Shared ReadOnly Property TitDebilidadesAmenazas() As String
            Get
                Return ResourceManager.GetString("TitDebilidadesAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Definición del Plan de Prevención e Implementación.
        '''</summary>
        Friend Shared ReadOnly Property TitDefinicionPlan() As String
            Get
                Return ResourceManager.GetString("TitDefinicionPlan", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Distribución de Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitDistribucionAmenazas() As String
            Get
                Return ResourceManager.GetString("TitDistribucionAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Distribución de los Controles en las Áreas y/o Procesos.
        '''</summary>
        Friend Shared ReadOnly Property TitDistribucionControlesEnAreas() As String
            Get
                Return ResourceManager.GetString("TitDistribucionControlesEnAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Distribución de los Controles por Objetivos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitDistribucionControlesObjetivos() As String
            Get
                Return ResourceManager.GetString("TitDistribucionControlesObjetivos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Divisas.
        '''</summary>
        Friend Shared ReadOnly Property TitDivisas() As String
            Get
                Return ResourceManager.GetString("TitDivisas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Documentar las amenazas de seguridad.
        '''</summary>
        Friend Shared ReadOnly Property TitDocumentarAmenaza() As String
            Get
                Return ResourceManager.GetString("TitDocumentarAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Documentar de la Matriz de área-riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitDocumentarMatrizAreaRiesgo() As String
            Get
                Return ResourceManager.GetString("TitDocumentarMatrizAreaRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Documentar de la Matriz de escenarios de riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitDocumentarMatrizEscenariosRiesgos() As String
            Get
                Return ResourceManager.GetString("TitDocumentarMatrizEscenariosRiesgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Edición de Acciones.
        '''</summary>
        Friend Shared ReadOnly Property TitEdicionAcciones() As String
            Get
                Return ResourceManager.GetString("TitEdicionAcciones", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Actividad Crítica.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarActividad() As String
            Get
                Return ResourceManager.GetString("TitEditarActividad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Grupo de Activos.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarActivo() As String
            Get
                Return ResourceManager.GetString("TitEditarActivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Agente Generador de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarAgente() As String
            Get
                Return ResourceManager.GetString("TitEditarAgente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Estado Residual.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarAlerta() As String
            Get
                Return ResourceManager.GetString("TitEditarAlerta", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarAmenaza() As String
            Get
                Return ResourceManager.GetString("TitEditarAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Área.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarArea() As String
            Get
                Return ResourceManager.GetString("TitEditarArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Capitulo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCapitulo() As String
            Get
                Return ResourceManager.GetString("TitEditarCapitulo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Cargo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCargo() As String
            Get
                Return ResourceManager.GetString("TitEditarCargo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCategoria() As String
            Get
                Return ResourceManager.GetString("TitEditarCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Control.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarControl() As String
            Get
                Return ResourceManager.GetString("TitEditarControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Correo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCorreo() As String
            Get
                Return ResourceManager.GetString("TitEditarCorreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Categoría Costos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCostoControl() As String
            Get
                Return ResourceManager.GetString("TitEditarCostoControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Cuenta - PUC.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarCuentaPuc() As String
            Get
                Return ResourceManager.GetString("TitEditarCuentaPuc", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Divisa.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarDivisa() As String
            Get
                Return ResourceManager.GetString("TitEditarDivisa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Empresa.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarEmpresa() As String
            Get
                Return ResourceManager.GetString("TitEditarEmpresa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarEscenario() As String
            Get
                Return ResourceManager.GetString("TitEditarEscenario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar estudio.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarEstudio() As String
            Get
                Return ResourceManager.GetString("TitEditarEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Evaluación de Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarEvalAmenazas() As String
            Get
                Return ResourceManager.GetString("TitEditarEvalAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Factor Impactado.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarFactorImpactado() As String
            Get
                Return ResourceManager.GetString("TitEditarFactorImpactado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Frecuencia de Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarFrecuenciaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitEditarFrecuenciaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Frecuencia de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarFrecuenciaControl() As String
            Get
                Return ResourceManager.GetString("TitEditarFrecuenciaControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Funcionario.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarFuncionario() As String
            Get
                Return ResourceManager.GetString("TitEditarFuncionario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Hallazgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarHallazgo() As String
            Get
                Return ResourceManager.GetString("TitEditarHallazgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Incidente.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarIncidente() As String
            Get
                Return ResourceManager.GetString("TitEditarIncidente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Macroproceso.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarMacroproceso() As String
            Get
                Return ResourceManager.GetString("TitEditarMacroproceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Manejo de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarManejoRiesgo() As String
            Get
                Return ResourceManager.GetString("TitEditarManejoRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Modelo de Seguridad.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarModeloRiesgo() As String
            Get
                Return ResourceManager.GetString("TitEditarModeloRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Motivo Estado.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarMotivoEstado() As String
            Get
                Return ResourceManager.GetString("TitEditarMotivoEstado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Motivo Incumplimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarMotivoIncumplimiento() As String
            Get
                Return ResourceManager.GetString("TitEditarMotivoIncumplimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Norma.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarNorma() As String
            Get
                Return ResourceManager.GetString("TitEditarNorma", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Objetivo de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarObjetivo() As String
            Get
                Return ResourceManager.GetString("TitEditarObjetivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Objetivo de Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarObjetivoAud() As String
            Get
                Return ResourceManager.GetString("TitEditarObjetivoAud", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar oficina.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarOficina() As String
            Get
                Return ResourceManager.GetString("TitEditarOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Parámetro.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarParamentrosControles() As String
            Get
                Return ResourceManager.GetString("TitEditarParamentrosControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Parámetro.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarParametrosMonitoreo() As String
            Get
                Return ResourceManager.GetString("TitEditarParametrosMonitoreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Probabilidad Impacto.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarProbabilidadImpacto() As String
            Get
                Return ResourceManager.GetString("TitEditarProbabilidadImpacto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Proceso.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarProceso() As String
            Get
                Return ResourceManager.GetString("TitEditarProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Productos.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarProducto() As String
            Get
                Return ResourceManager.GetString("TitEditarProducto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Rango de Pérdidas.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarRangoPerdida() As String
            Get
                Return ResourceManager.GetString("TitEditarRangoPerdida", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar recomendación.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarRecomendacion() As String
            Get
                Return ResourceManager.GetString("TitEditarRecomendacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Requerimiento Mínimo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarRequerimiento() As String
            Get
                Return ResourceManager.GetString("TitEditarRequerimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Resolución.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarResos() As String
            Get
                Return ResourceManager.GetString("TitEditarResos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Respuesta.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarRespuesta() As String
            Get
                Return ResourceManager.GetString("TitEditarRespuesta", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Riesgo Inherente.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarRiesgoInherente() As String
            Get
                Return ResourceManager.GetString("TitEditarRiesgoInherente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Sector.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarSector() As String
            Get
                Return ResourceManager.GetString("TitEditarSector", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Segmento.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarSegmento() As String
            Get
                Return ResourceManager.GetString("TitEditarSegmento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar situación actual consecuencia de evento.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarSituacionActual() As String
            Get
                Return ResourceManager.GetString("TitEditarSituacionActual", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TitEditarSubcategoria() As String
            Get
                Return ResourceManager.GetString("TitEditarSubcategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Tipo de Área.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarTipoArea() As String
            Get
                Return ResourceManager.GetString("TitEditarTipoArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Tipo de Empresa.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarTipoEmpresa() As String
            Get
                Return ResourceManager.GetString("TitEditarTipoEmpresa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Tipo de Macroproceso.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarTipoMacro() As String
            Get
                Return ResourceManager.GetString("TitEditarTipoMacro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Tipo de Pérdida.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarTipoPerdida() As String
            Get
                Return ResourceManager.GetString("TitEditarTipoPerdida", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Tipo de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarTipoRiesgo() As String
            Get
                Return ResourceManager.GetString("TitEditarTipoRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Vulnerabilidad.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarVulnerabilidad() As String
            Get
                Return ResourceManager.GetString("TitEditarVulnerabilidad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Editar Zona de Estadía.
        '''</summary>
        Friend Shared ReadOnly Property TitEditarZona() As String
            Get
                Return ResourceManager.GetString("TitEditarZona", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ejecutar Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitEjecutarAuditoria() As String
            Get
                Return ResourceManager.GetString("TitEjecutarAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ejecutar seguimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitEjecutarSeguimiento() As String
            Get
                Return ResourceManager.GetString("TitEjecutarSeguimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Empresas.
        '''</summary>
        Friend Shared ReadOnly Property TitEmpresas() As String
            Get
                Return ResourceManager.GetString("TitEmpresas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Escenarios de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitEscenarios() As String
            Get
                Return ResourceManager.GetString("TitEscenarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Escenarios de Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitEscenariosAud() As String
            Get
                Return ResourceManager.GetString("TitEscenariosAud", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Escenarios de Riesgos por Probabilidad.
        '''</summary>
        Friend Shared ReadOnly Property TitEscenariosRiesgos() As String
            Get
                Return ResourceManager.GetString("TitEscenariosRiesgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Especificación de Controles por Escenario (Confidencialidad, Integridad, Disponibilidad, Vulnerabilidad y Debilidad Potencial).
        '''</summary>
        Friend Shared ReadOnly Property TitEspecificacionControl() As String
            Get
                Return ResourceManager.GetString("TitEspecificacionControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Especificación de Controles por Amenazas (Alcance, Objetivos, Controles).
        '''</summary>
        Friend Shared ReadOnly Property TitEspecificacionControles() As String
            Get
                Return ResourceManager.GetString("TitEspecificacionControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estadísticas por Estado.
        '''</summary>
        Friend Shared ReadOnly Property TitEstadisticasPorEstado() As String
            Get
                Return ResourceManager.GetString("TitEstadisticasPorEstado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estadísticas de relaciones por actividad crítica vs áreas..
        '''</summary>
        Friend Shared ReadOnly Property TitEstRelActividadArea() As String
            Get
                Return ResourceManager.GetString("TitEstRelActividadArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estadísticas de relaciones por actividad crítica vs requerimiento minimo.
        '''</summary>
        Friend Shared ReadOnly Property TitEstRelActividadReq() As String
            Get
                Return ResourceManager.GetString("TitEstRelActividadReq", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estadísticas de relaciones por tipo de área vs áreas..
        '''</summary>
        Friend Shared ReadOnly Property TitEstRelTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("TitEstRelTipoAreaArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estudios por Riesgo Identificados.
        '''</summary>
        Friend Shared ReadOnly Property TitEstudio() As String
            Get
                Return ResourceManager.GetString("TitEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapas del Sistema de Control y Gestión de la RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitEtapasSGR() As String
            Get
                Return ResourceManager.GetString("TitEtapasSGR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evaluación de Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitEvaluacionAmenazasDC() As String
            Get
                Return ResourceManager.GetString("TitEvaluacionAmenazasDC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evaluación de Vulnerabilidades por Área y/o Proceso.]].
        '''</summary>
        Friend Shared ReadOnly Property TitEvaluacionAmenazasDCCategoria() As String
            Get
                Return ResourceManager.GetString("TitEvaluacionAmenazasDCCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evaluación de consecuencias.
        '''</summary>
        Friend Shared ReadOnly Property TitEvaluacionDC() As String
            Get
                Return ResourceManager.GetString("TitEvaluacionDC", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evaluación Proteccion Ofrecida.
        '''</summary>
        Friend Shared ReadOnly Property TitEvaluacionPO() As String
            Get
                Return ResourceManager.GetString("TitEvaluacionPO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evaluación de la Proteccion Ofrecida.
        '''</summary>
        Friend Shared ReadOnly Property TitEvaluacionProteccionOfrecida() As String
            Get
                Return ResourceManager.GetString("TitEvaluacionProteccionOfrecida", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitEvento() As String
            Get
                Return ResourceManager.GetString("TitEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estudio por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitEventoPorAmenaza() As String
            Get
                Return ResourceManager.GetString("TitEventoPorAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Evento RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitEventoRERO() As String
            Get
                Return ResourceManager.GetString("TitEventoRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitEventoRiesgoOperativo() As String
            Get
                Return ResourceManager.GetString("TitEventoRiesgoOperativo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgo() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al riesgo por actividad crítica.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoActividad() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoActividad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al Riesgo por Actividad Crítica  vs Requerimiento Mínimo.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoActividadReq() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoActividadReq", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al riesgo por area.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoArea() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al Riesgo por Area vs Requerimiento Mínimo.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoAreaReq() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoAreaReq", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al Riesgo por Tipo de Área.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoTipoArea() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoTipoArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Exposición al Riesgo por Tipo de Área vs Requerimiento Mínimo.
        '''</summary>
        Friend Shared ReadOnly Property TitExpoRiesgoTipoAreaReq() As String
            Get
                Return ResourceManager.GetString("TitExpoRiesgoTipoAreaReq", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Factores que Modifican el Riesgo del Costo de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitFactorCostoControl() As String
            Get
                Return ResourceManager.GetString("TitFactorCostoControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Factores Impactados en el Costo/Beneficio y Costo/Efectividad.
        '''</summary>
        Friend Shared ReadOnly Property TitFactores() As String
            Get
                Return ResourceManager.GetString("TitFactores", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Factores de Costos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitFactoresDeCostoControl() As String
            Get
                Return ResourceManager.GetString("TitFactoresDeCostoControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ficha Técnica de las Guías.
        '''</summary>
        Friend Shared ReadOnly Property TitFichaTecnica() As String
            Get
                Return ResourceManager.GetString("TitFichaTecnica", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Frecuencia de Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitFrecuenciaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitFrecuenciaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Frecuencia de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitFrecuenciaControl() As String
            Get
                Return ResourceManager.GetString("TitFrecuenciaControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Funcionario.
        '''</summary>
        Friend Shared ReadOnly Property TitFuncionario() As String
            Get
                Return ResourceManager.GetString("TitFuncionario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Generación de las Guías de Control de Riesgo y Normatividad.
        '''</summary>
        Friend Shared ReadOnly Property TitGeneracionGuiasAutocontrol() As String
            Get
                Return ResourceManager.GetString("TitGeneracionGuiasAutocontrol", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Generación de Guías de Autoaseguramiento.
        '''</summary>
        Friend Shared ReadOnly Property TitGenerarGuiasAutoaseguramiento() As String
            Get
                Return ResourceManager.GetString("TitGenerarGuiasAutoaseguramiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Generar Guías de Cumplimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitGenerarGuiasCumplimiento() As String
            Get
                Return ResourceManager.GetString("TitGenerarGuiasCumplimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Generar Manual.
        '''</summary>
        Friend Shared ReadOnly Property TitGenerarManual() As String
            Get
                Return ResourceManager.GetString("TitGenerarManual", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Guía de Cumplimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitGuiaCumplSGR() As String
            Get
                Return ResourceManager.GetString("TitGuiaCumplSGR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Hallazgos de auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitHallazgos() As String
            Get
                Return ResourceManager.GetString("TitHallazgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Historico de Monitoreo.
        '''</summary>
        Friend Shared ReadOnly Property TitHistoricoMonitoreo() As String
            Get
                Return ResourceManager.GetString("TitHistoricoMonitoreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Historico de Monitoreo año.
        '''</summary>
        Friend Shared ReadOnly Property TitHistoricoMonitoreoOficina() As String
            Get
                Return ResourceManager.GetString("TitHistoricoMonitoreoOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Identificar los Controles Necesarios.
        '''</summary>
        Friend Shared ReadOnly Property TitIdentificarControles() As String
            Get
                Return ResourceManager.GetString("TitIdentificarControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Imprimir Guía Diligenciada.
        '''</summary>
        Friend Shared ReadOnly Property TitImprimirGuiaDiligenciada() As String
            Get
                Return ResourceManager.GetString("TitImprimirGuiaDiligenciada", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Inactivar Evento.
        '''</summary>
        Friend Shared ReadOnly Property TitInactivarEvento() As String
            Get
                Return ResourceManager.GetString("TitInactivarEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Información General de la Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitInformacionGeneral() As String
            Get
                Return ResourceManager.GetString("TitInformacionGeneral", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Informe de Auditoria.
        '''</summary>
        Friend Shared ReadOnly Property TitInformeAud() As String
            Get
                Return ResourceManager.GetString("TitInformeAud", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Línea Operativa.
        '''</summary>
        Friend Shared ReadOnly Property TitLineaOperativa() As String
            Get
                Return ResourceManager.GetString("TitLineaOperativa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Líneas Operativas.
        '''</summary>
        Friend Shared ReadOnly Property TitLineasOperativas() As String
            Get
                Return ResourceManager.GetString("TitLineasOperativas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Líneas Operativas, Áreas y Categorías.
        '''</summary>
        Friend Shared ReadOnly Property TitLinea_Area_Categoria() As String
            Get
                Return ResourceManager.GetString("TitLinea_Area_Categoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Agentes Generadores de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitListaAgentes() As String
            Get
                Return ResourceManager.GetString("TitListaAgentes", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Amenazas para el Estudio.
        '''</summary>
        Friend Shared ReadOnly Property TitListaAmenazasEstudio() As String
            Get
                Return ResourceManager.GetString("TitListaAmenazasEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Controles del Estudio.
        '''</summary>
        Friend Shared ReadOnly Property TitListaControlesEstudio() As String
            Get
                Return ResourceManager.GetString("TitListaControlesEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Escenarios de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitListaEscenarios() As String
            Get
                Return ResourceManager.GetString("TitListaEscenarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Amenazas con Escenarios.
        '''</summary>
        Friend Shared ReadOnly Property TitListaEscenariosAmenazas() As String
            Get
                Return ResourceManager.GetString("TitListaEscenariosAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Amenazas con Escenarios y Objetivos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitListaEscenariosObjetivos() As String
            Get
                Return ResourceManager.GetString("TitListaEscenariosObjetivos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Lista de Guías.
        '''</summary>
        Friend Shared ReadOnly Property TitListaGuias() As String
            Get
                Return ResourceManager.GetString("TitListaGuias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Listar Usuarios.
        '''</summary>
        Friend Shared ReadOnly Property TitListarUsuarios() As String
            Get
                Return ResourceManager.GetString("TitListarUsuarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Localización de Amenazas en las Matrices.
        '''</summary>
        Friend Shared ReadOnly Property TitLocalizarAmenazasMatrices() As String
            Get
                Return ResourceManager.GetString("TitLocalizarAmenazasMatrices", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Macroproceso.
        '''</summary>
        Friend Shared ReadOnly Property TitMacroproceso() As String
            Get
                Return ResourceManager.GetString("TitMacroproceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Mantenimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitMantenimiento() As String
            Get
                Return ResourceManager.GetString("TitMantenimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Mantenimiento.
        '''</summary>
        Friend Shared ReadOnly Property TitMantenimientoBCP() As String
            Get
                Return ResourceManager.GetString("TitMantenimientoBCP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Mantenimiento Situaciones RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitMantenimientoRERO() As String
            Get
                Return ResourceManager.GetString("TitMantenimientoRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 5. Monitoreo de Implementación y Desempeño.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaCinco() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaCinco", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 4. Identificación y Selección de Controles.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaCuatro() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaCuatro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 2. Valoración de Riesgos Potenciales.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaDos() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaDos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 7. Reporte Consolidado del Perfil de Riesgos.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaSiete() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaSiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 3. Priorización de Riesgos Potenciales.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaTres() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaTres", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Etapa 1. Contextualización del Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitManualEstapaUno() As String
            Get
                Return ResourceManager.GetString("TitManualEstapaUno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Manual de la Metodología de Control de Riesgo y Normatividad.
        '''</summary>
        Friend Shared ReadOnly Property TitManualGuiasAutocontrol() As String
            Get
                Return ResourceManager.GetString("TitManualGuiasAutocontrol", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Administración Guías.
        '''</summary>
        Friend Shared ReadOnly Property TitManuGuias() As String
            Get
                Return ResourceManager.GetString("TitManuGuias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Mapa de Riesgos Operativos Inherentes.
        '''</summary>
        Friend Shared ReadOnly Property TitMapaRiesgos() As String
            Get
                Return ResourceManager.GetString("TitMapaRiesgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Marco de Referencia.
        '''</summary>
        Friend Shared ReadOnly Property TitMarcoReferencia() As String
            Get
                Return ResourceManager.GetString("TitMarcoReferencia", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz de Area vs Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizAreaCategoria() As String
            Get
                Return ResourceManager.GetString("TitMatrizAreaCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz de Categoría de Riesgo vs Agente Generador.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizCategoriaAgente() As String
            Get
                Return ResourceManager.GetString("TitMatrizCategoriaAgente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz de Categorías de Riesgo por Área.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizCategoriaArea() As String
            Get
                Return ResourceManager.GetString("TitMatrizCategoriaArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz Categorías de Riesgo por Línea Operativa.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizCategoriaLinea() As String
            Get
                Return ResourceManager.GetString("TitMatrizCategoriaLinea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz de Definición de Escenarios y Vulnerabilidades por Áreas Críticas.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizEscenarioArea() As String
            Get
                Return ResourceManager.GetString("TitMatrizEscenarioArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Matriz de Escenarios por Área.
        '''</summary>
        Friend Shared ReadOnly Property TitMatrizEscenariosAreas() As String
            Get
                Return ResourceManager.GetString("TitMatrizEscenariosAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Guías.
        '''</summary>
        Friend Shared ReadOnly Property TitMenuGuiasBcp() As String
            Get
                Return ResourceManager.GetString("TitMenuGuiasBcp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Método de Churman.
        '''</summary>
        Friend Shared ReadOnly Property TitMetodoChurman() As String
            Get
                Return ResourceManager.GetString("TitMetodoChurman", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Método de Delphy.
        '''</summary>
        Friend Shared ReadOnly Property TitMetodoDelphy() As String
            Get
                Return ResourceManager.GetString("TitMetodoDelphy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Modelo de Seguridad.
        '''</summary>
        Friend Shared ReadOnly Property TitModeloRiesgo() As String
            Get
                Return ResourceManager.GetString("TitModeloRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Módulo de Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitModuloAuditoria() As String
            Get
                Return ResourceManager.GetString("TitModuloAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Monitoreo BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitMonitoreoBCP() As String
            Get
                Return ResourceManager.GetString("TitMonitoreoBCP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Monitoreo de Riesgos.
        '''</summary>
        Friend Shared ReadOnly Property TitMonitoreoDeRiesgos() As String
            Get
                Return ResourceManager.GetString("TitMonitoreoDeRiesgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Normas.
        '''</summary>
        Friend Shared ReadOnly Property TitNormas() As String
            Get
                Return ResourceManager.GetString("TitNormas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Estadísticas de Normas por Motivo.
        '''</summary>
        Friend Shared ReadOnly Property TitNormasPorMotivo() As String
            Get
                Return ResourceManager.GetString("TitNormasPorMotivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Objetivos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitObjetivo() As String
            Get
                Return ResourceManager.GetString("TitObjetivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Objetivos de Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitObjetivoAud() As String
            Get
                Return ResourceManager.GetString("TitObjetivoAud", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ocurrencia de Riesgo por Área y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitOcurrenciaAreaCategoria() As String
            Get
                Return ResourceManager.GetString("TitOcurrenciaAreaCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ocurrencia de Riesgo por Escenario de Riesgo y Área.
        '''</summary>
        Friend Shared ReadOnly Property TitOcurrenciaEscenarioArea() As String
            Get
                Return ResourceManager.GetString("TitOcurrenciaEscenarioArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ocurrencia de Riesgo por Escenario de Riesgo y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitOcurrenciaEscenarioCategoria() As String
            Get
                Return ResourceManager.GetString("TitOcurrenciaEscenarioCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Oficina.
        '''</summary>
        Friend Shared ReadOnly Property TitOficina() As String
            Get
                Return ResourceManager.GetString("TitOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Opinión del Diseñador.
        '''</summary>
        Friend Shared ReadOnly Property TitOpinionDiseñador() As String
            Get
                Return ResourceManager.GetString("TitOpinionDiseñador", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Página BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitPaginaBCP() As String
            Get
                Return ResourceManager.GetString("TitPaginaBCP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Página RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitPaginaRERO() As String
            Get
                Return ResourceManager.GetString("TitPaginaRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Parámetros BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitParametrosBcp() As String
            Get
                Return ResourceManager.GetString("TitParametrosBcp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Parámetros del Sistema.
        '''</summary>
        Friend Shared ReadOnly Property TitParametrosSGR() As String
            Get
                Return ResourceManager.GetString("TitParametrosSGR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Pasos Necesarios para desarrollar la Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitPasosAuditoria() As String
            Get
                Return ResourceManager.GetString("TitPasosAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo Inherente.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRI() As String
            Get
                Return ResourceManager.GetString("TitPerfilRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil de Riesgo del Agente Generador.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRiAgente() As String
            Get
                Return ResourceManager.GetString("TitPerfilRiAgente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Área o Área Crítica.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRIArea() As String
            Get
                Return ResourceManager.GetString("TitPerfilRIArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRICategoria() As String
            Get
                Return ResourceManager.GetString("TitPerfilRICategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRIEscenario() As String
            Get
                Return ResourceManager.GetString("TitPerfilRIEscenario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil de Riesgo por Categoria. Etapa 7.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRiesgoCategoriaEtapa7() As String
            Get
                Return ResourceManager.GetString("TitPerfilRiesgoCategoriaEtapa7", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Segmento.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRISegmento() As String
            Get
                Return ResourceManager.GetString("TitPerfilRISegmento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil Residual del Riesgo Operativo por Área o Área Critica.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRArea() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Área en un Rango.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRAreaRango() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRAreaRango", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo Residual General por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRCategoria() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Categoría en un Rango.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRCategoriaRango() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRCategoriaRango", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo Residual General por Proceso.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRProceso() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Perfil del Riesgo por Proceso en un Rango.
        '''</summary>
        Friend Shared ReadOnly Property TitPerfilRRProcesoRango() As String
            Get
                Return ResourceManager.GetString("TitPerfilRRProcesoRango", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Pistas de auditoria BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitPistasBCP() As String
            Get
                Return ResourceManager.GetString("TitPistasBCP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Pistas Empresa.
        '''</summary>
        Friend Shared ReadOnly Property TitPistasEmpresa() As String
            Get
                Return ResourceManager.GetString("TitPistasEmpresa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Pistas de Auditoria RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitPistasRERO() As String
            Get
                Return ResourceManager.GetString("TitPistasRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Planeación de la Auditoría.
        '''</summary>
        Friend Shared ReadOnly Property TitPlaneacionAuditoria() As String
            Get
                Return ResourceManager.GetString("TitPlaneacionAuditoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Planeación del Plan.
        '''</summary>
        Friend Shared ReadOnly Property TitPlaneacionPlan() As String
            Get
                Return ResourceManager.GetString("TitPlaneacionPlan", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Planeación del Monitoreo.
        '''</summary>
        Friend Shared ReadOnly Property TitPlanearMonitoreo() As String
            Get
                Return ResourceManager.GetString("TitPlanearMonitoreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Plan de Manejo del Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitPlanManejoRiesgo() As String
            Get
                Return ResourceManager.GetString("TitPlanManejoRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Plan de Mejoramiento.
        '''</summary>
        Friend Shared ReadOnly Property TitPlanMejoramiento() As String
            Get
                Return ResourceManager.GetString("TitPlanMejoramiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Planes de Acción o Mitigación.
        '''</summary>
        Friend Shared ReadOnly Property TitPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("TitPlanMitigacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Plan de Mitigación del Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitPlanMitigacionRiesgo() As String
            Get
                Return ResourceManager.GetString("TitPlanMitigacionRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Procesos.
        '''</summary>
        Friend Shared ReadOnly Property TitProcesos() As String
            Get
                Return ResourceManager.GetString("TitProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Productos o Servicios.
        '''</summary>
        Friend Shared ReadOnly Property TitProductos() As String
            Get
                Return ResourceManager.GetString("TitProductos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Promedio de Plan de Acción por Área.
        '''</summary>
        Friend Shared ReadOnly Property TitPromedioPEArea() As String
            Get
                Return ResourceManager.GetString("TitPromedioPEArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to PUC - Productos / Servicios.
        '''</summary>
        Friend Shared ReadOnly Property TitPUC_ProductosServicios() As String
            Get
                Return ResourceManager.GetString("TitPUC_ProductosServicios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rangos.
        '''</summary>
        Friend Shared ReadOnly Property TitRango() As String
            Get
                Return ResourceManager.GetString("TitRango", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Rastros de Auditoria Realizados.
        '''</summary>
        Friend Shared ReadOnly Property TitRastrosEstudio() As String
            Get
                Return ResourceManager.GetString("TitRastrosEstudio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recomendaciones.
        '''</summary>
        Friend Shared ReadOnly Property TitRecomendaciones() As String
            Get
                Return ResourceManager.GetString("TitRecomendaciones", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Recomendaciones para el Cumplimiento Normativo de la RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitRecomendacionesRero() As String
            Get
                Return ResourceManager.GetString("TitRecomendacionesRero", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Actividades Críticas vs Áreas.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionActividadArea() As String
            Get
                Return ResourceManager.GetString("TitRelacionActividadArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Grupos de Activos vs Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionActivoEvento() As String
            Get
                Return ResourceManager.GetString("TitRelacionActivoEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Agente Generador vs. Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionAgenteEvento() As String
            Get
                Return ResourceManager.GetString("TitRelacionAgenteEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Amenazas vs Controles.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionAmenazaControl() As String
            Get
                Return ResourceManager.GetString("TitRelacionAmenazaControl", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Amenazas vs. Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionAmenazaEvento() As String
            Get
                Return ResourceManager.GetString("TitRelacionAmenazaEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Categorías de Riesgo vs Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRelacionCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Controles vs. Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionControlEvento() As String
            Get
                Return ResourceManager.GetString("TitRelacionControlEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Escenarios de Riesgo vs Objetivos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionEscenariosObjetivos() As String
            Get
                Return ResourceManager.GetString("TitRelacionEscenariosObjetivos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Escenarios de Riesgo vs Objetivos de Control.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionEscObjetivo() As String
            Get
                Return ResourceManager.GetString("TitRelacionEscObjetivo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Objetivos de Control vs Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionObjetivoAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRelacionObjetivoAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Requerimiento Minimo vs Escenario de Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionRequerimientoEscenario() As String
            Get
                Return ResourceManager.GetString("TitRelacionRequerimientoEscenario", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Riesgos vs Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionRiesgoAmenazas() As String
            Get
                Return ResourceManager.GetString("TitRelacionRiesgoAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Tipo de Área vs Áreas.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionTipoAreaArea() As String
            Get
                Return ResourceManager.GetString("TitRelacionTipoAreaArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Relación de Vulnerabilidades vs. Eventos de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property TitRelacionVulnerabilidadEvento() As String
            Get
                Return ResourceManager.GetString("TitRelacionVulnerabilidadEvento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Reporte.
        '''</summary>
        Friend Shared ReadOnly Property TitReporte() As String
            Get
                Return ResourceManager.GetString("TitReporte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Reporte del Riesgo Inherente del Escenario.
        '''</summary>
        Friend Shared ReadOnly Property TitReporteRI() As String
            Get
                Return ResourceManager.GetString("TitReporteRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Reporte del Riesgo Inherente por Amenazas asociadas.
        '''</summary>
        Friend Shared ReadOnly Property TitReporteRIAmenaza() As String
            Get
                Return ResourceManager.GetString("TitReporteRIAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Reportes de la RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitReportesRERO() As String
            Get
                Return ResourceManager.GetString("TitReportesRERO", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to RequerimientoBcp.
        '''</summary>
        Friend Shared ReadOnly Property TitRequerimientoBcp() As String
            Get
                Return ResourceManager.GetString("TitRequerimientoBcp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Responder Guía.
        '''</summary>
        Friend Shared ReadOnly Property TitResponderGuia() As String
            Get
                Return ResourceManager.GetString("TitResponderGuia", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Responder Guía BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitResponderGuiaBcp() As String
            Get
                Return ResourceManager.GetString("TitResponderGuiaBcp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Resultados de Monitoreo.
        '''</summary>
        Friend Shared ReadOnly Property TitResultadosMonitoreo() As String
            Get
                Return ResourceManager.GetString("TitResultadosMonitoreo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Áreas o Áreas Críticas.
        '''</summary>
        Friend Shared ReadOnly Property TitRIArea() As String
            Get
                Return ResourceManager.GetString("TitRIArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Área y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRIAreaCategoria() As String
            Get
                Return ResourceManager.GetString("TitRIAreaCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Área, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRIAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRIAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRICategoria() As String
            Get
                Return ResourceManager.GetString("TitRICategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Proceso y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRICategoriaProceso() As String
            Get
                Return ResourceManager.GetString("TitRICategoriaProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Proceso, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRICategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRICategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgos Aplicables.
        '''</summary>
        Friend Shared ReadOnly Property TitRiesgosAplicables() As String
            Get
                Return ResourceManager.GetString("TitRiesgosAplicables", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgos Críticos.
        '''</summary>
        Friend Shared ReadOnly Property TitRiesgosCriticos() As String
            Get
                Return ResourceManager.GetString("TitRiesgosCriticos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Proceso.
        '''</summary>
        Friend Shared ReadOnly Property TitRIProceso() As String
            Get
                Return ResourceManager.GetString("TitRIProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Proceso y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRIProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("TitRIProcesoCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Inherente Global por Proceso, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRIProcesoCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRIProcesoCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Área o Área Crítica.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralArea() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Área y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralAreaCategoria() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralAreaCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Área, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralAreaCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralAreaCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralCategoria() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Proceso y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralCategoriaProceso() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralCategoriaProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Proceso, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralCategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralCategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Proceso.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralProceso() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Proceso y Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralProcesoCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Riesgo Residual por Proceso, Categoría y Amenaza.
        '''</summary>
        Friend Shared ReadOnly Property TitRRGeneralProcesoCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("TitRRGeneralProcesoCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Sectores.
        '''</summary>
        Friend Shared ReadOnly Property TitSector() As String
            Get
                Return ResourceManager.GetString("TitSector", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Segmento.
        '''</summary>
        Friend Shared ReadOnly Property TitSegmento() As String
            Get
                Return ResourceManager.GetString("TitSegmento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Seguimiento a los Planes de Mitigación.
        '''</summary>
        Friend Shared ReadOnly Property TitSeguimientoPlanMitigacion() As String
            Get
                Return ResourceManager.GetString("TitSeguimientoPlanMitigacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Seleccionar Estado de Acción.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionarEstadoAccion() As String
            Get
                Return ResourceManager.GetString("TitSeleccionarEstadoAccion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Seleccionar categorías de Procesos BCP.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionCatBcp() As String
            Get
                Return ResourceManager.GetString("TitSeleccionCatBcp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección de los Controles Necesarios.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionControlesNecesarios() As String
            Get
                Return ResourceManager.GetString("TitSeleccionControlesNecesarios", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección de Elementos para el Perfil del Riesgo Específico.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionElementoPerfilRiesgo() As String
            Get
                Return ResourceManager.GetString("TitSeleccionElementoPerfilRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del Impacto.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionImpacto() As String
            Get
                Return ResourceManager.GetString("TitSeleccionImpacto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del Método de Priorización.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionMetodoPririzacion() As String
            Get
                Return ResourceManager.GetString("TitSeleccionMetodoPririzacion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del Modelo de Seguridad.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionModelo() As String
            Get
                Return ResourceManager.GetString("TitSeleccionModelo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección de Motivo por Estado Residual.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionMotivoEstado() As String
            Get
                Return ResourceManager.GetString("TitSeleccionMotivoEstado", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección de Motivo por Incumplimiento a las Normas del Área.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionMotivoIncumplimiento() As String
            Get
                Return ResourceManager.GetString("TitSeleccionMotivoIncumplimiento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección de Perfil del Riesgo Inherente por Escenario.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionPerfilRI() As String
            Get
                Return ResourceManager.GetString("TitSeleccionPerfilRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del Reporte.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionReporte() As String
            Get
                Return ResourceManager.GetString("TitSeleccionReporte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del Reporte del Riesgo Inherente.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionReporteRI() As String
            Get
                Return ResourceManager.GetString("TitSeleccionReporteRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Selección del tratamiento del Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property TitSeleccionTratamientoRiesgo() As String
            Get
                Return ResourceManager.GetString("TitSeleccionTratamientoRiesgo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Sistema de Gestión de la RERO.
        '''</summary>
        Friend Shared ReadOnly Property TitSGR() As String
            Get
                Return ResourceManager.GetString("TitSGR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Subcategorias.
        '''</summary>
        Friend Shared ReadOnly Property TitSubategorias() As String
            Get
                Return ResourceManager.GetString("TitSubategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tipos de Área.
        '''</summary>
        Friend Shared ReadOnly Property TitTipoArea() As String
            Get
                Return ResourceManager.GetString("TitTipoArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tipos de Pérdidas.
        '''</summary>
        Friend Shared ReadOnly Property TitTipoPerdida() As String
            Get
                Return ResourceManager.GetString("TitTipoPerdida", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Tipos de Procesos.
        '''</summary>
        Friend Shared ReadOnly Property TitTiposProceso() As String
            Get
                Return ResourceManager.GetString("TitTiposProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Validación de Hallazgos.
        '''</summary>
        Friend Shared ReadOnly Property TitValidacionHallazgos() As String
            Get
                Return ResourceManager.GetString("TitValidacionHallazgos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valoración del Riesgo Residual.
        '''</summary>
        Friend Shared ReadOnly Property TitValoraRR() As String
            Get
                Return ResourceManager.GetString("TitValoraRR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valorar los Riesgos Potenciales.
        '''</summary>
        Friend Shared ReadOnly Property TitValorarRiesgosPotenciales() As String
            Get
                Return ResourceManager.GetString("TitValorarRiesgosPotenciales", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Valorar el Riesgo Actual (Situacion Actual).
        '''</summary>
        Friend Shared ReadOnly Property TitValorarSA() As String
            Get
                Return ResourceManager.GetString("TitValorarSA", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Actividad Crítica.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorActividad() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorActividad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Área.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorArea() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Categoría.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorCategoria() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Oficina.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorOficina() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorOficina", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Tipo de Área.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorTipoArea() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorTipoArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Evaluación de Pérdidas de los Procesos BCP por Tipo de Área.
        '''</summary>
        Friend Shared ReadOnly Property TitVerPEBcpPorTipoAreaNivelDos() As String
            Get
                Return ResourceManager.GetString("TitVerPEBcpPorTipoAreaNivelDos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Ver Sape.
        '''</summary>
        Friend Shared ReadOnly Property TitVerSape() As String
            Get
                Return ResourceManager.GetString("TitVerSape", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Vulnerabilidades.
        '''</summary>
        Friend Shared ReadOnly Property TitVulnerabilidad() As String
            Get
                Return ResourceManager.GetString("TitVulnerabilidad", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string similar to Zona de Estadía.
        '''</summary>
        Friend Shared ReadOnly Property TitZona() As String
            Get
                Return ResourceManager.GetString("TitZona", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
