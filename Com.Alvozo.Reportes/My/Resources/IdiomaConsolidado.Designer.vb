Namespace My.Resources
    
    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class IdiomaConsolidado
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Com.Alvozo.Reportes.IdiomaConsolidado", GetType(IdiomaConsolidado).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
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
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Amenazas vs. Áreas..
        '''</summary>
        Friend Shared ReadOnly Property AmenazasVsRI() As String
            Get
                Return ResourceManager.GetString("AmenazasVsRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis de las Áreas evaluadas vs. el impacto total del riesgo inherente por áreas..
        '''</summary>
        Friend Shared ReadOnly Property AreasVsRI() As String
            Get
                Return ResourceManager.GetString("AreasVsRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis de las Áreas evaluadas vs. el impacto total del riesgo residual por áreas..
        '''</summary>
        Friend Shared ReadOnly Property AreasVsRR() As String
            Get
                Return ResourceManager.GetString("AreasVsRR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis de la probabilidad de Ocurrencia de cada amenaza y el Impacto total de cada Área evaluada..
        '''</summary>
        Friend Shared ReadOnly Property AreasVsTotalAmenazas() As String
            Get
                Return ResourceManager.GetString("AreasVsTotalAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Categorías vs. Áreas..
        '''</summary>
        Friend Shared ReadOnly Property CategoriasVsRI() As String
            Get
                Return ResourceManager.GetString("CategoriasVsRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis de la probabilidad de Ocurrencia de cada amenaza y el Impacto total de cada Categoría..
        '''</summary>
        Friend Shared ReadOnly Property CategoriasVsTotalAmenazas() As String
            Get
                Return ResourceManager.GetString("CategoriasVsTotalAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a P.E.
        '''</summary>
        Friend Shared ReadOnly Property PE() As String
            Get
                Return ResourceManager.GetString("PE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a % Obtenido en Impacto en el Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property PorcentajeObtenido() As String
            Get
                Return ResourceManager.GetString("PorcentajeObtenido", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de los Procesos vs. Áreas..
        '''</summary>
        Friend Shared ReadOnly Property ProcesosVsRI() As String
            Get
                Return ResourceManager.GetString("ProcesosVsRI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis de la probabilidad de Ocurrencia de cada amenaza y el Impacto total de cada Proceso..
        '''</summary>
        Friend Shared ReadOnly Property ProcesosVsTotalAmenazas() As String
            Get
                Return ResourceManager.GetString("ProcesosVsTotalAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Puntaje Máximo Total Representativo.
        '''</summary>
        Friend Shared ReadOnly Property PuntajeMaximo() As String
            Get
                Return ResourceManager.GetString("PuntajeMaximo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Puntaje Total Obtenido.
        '''</summary>
        Friend Shared ReadOnly Property PuntajeObtenido() As String
            Get
                Return ResourceManager.GetString("PuntajeObtenido", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteAreas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas / Categorias / Amenazas..
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias / Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias / Procesos / Amenazas..
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesosYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteCategoriasProcesosYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Procesos / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteProcesosCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteProcesosCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Procesos / Categorias / Amenazas..
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoInherenteProcesosCategoriasYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoInherenteProcesosCategoriasYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualAreas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Áreas / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualAreasCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualAreasCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Áreas / Categorias / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualAreasCategoriasAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualAreasCategoriasAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Categorias / Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Categorias / Procesos / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesosAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesosAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Procesos / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualProcesosCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualProcesosCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado General del Perfil del Riesgo Residual en Procesos / Categorias / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoGeneralRiesgoResidualProcesosCategoriasAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoGeneralRiesgoResidualProcesosCategoriasAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoPorcesoRiesgoInherenteAreas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoPorcesoRiesgoInherenteAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualAreas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualAreas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Áreas / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Áreas / Categorias / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Categorias / Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProceso() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Categorias / Procesos / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProcesoAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProcesoAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualProceso() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Procesos / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualProcesoCategoria() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualProcesoCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Perfil del Riesgo Residual en Procesos / Categorias / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoPorTipoProcesoRiesgoResidualProcesoCategoriaAmenaza() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoPorTipoProcesoRiesgoResidualProcesoCategoriaAmenaza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteAreasCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteAreasCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Áreas / Categorias / Amenazas..
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteAreasYCategoriasYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteAreasYCategoriasYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias / Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteCategoriasProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteCategoriasProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Categorias / Procesos / Amenazas.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteCategoriasProcesosYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteCategoriasProcesosYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteProcesos() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteProcesos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Procesos / Categorias.
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategorias() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategorias", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte Consolidado por tipo de proceso del Impacto y Probabilidad de la Exposición al Riesgo Inherente - Procesos / Categorias / Amenazas..
        '''</summary>
        Friend Shared ReadOnly Property ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategoriasYAmenazas() As String
            Get
                Return ResourceManager.GetString("ReporteConsolidadoTipoProcesoRiesgoInherenteProcesosCategoriasYAmenazas", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte consolidado de fechas de los últimos monitoreos de mitigantes.
        '''</summary>
        Friend Shared ReadOnly Property ReporteFechasUltimosMonitoreos() As String
            Get
                Return ResourceManager.GetString("ReporteFechasUltimosMonitoreos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de las Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorArea() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de las Áreas y sus tipos de procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorAreaAndTipoProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorAreaAndTipoProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de las Categorías..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de las Categorias y sus tipos de procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorCategoriaAndTipoProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorCategoriaAndTipoProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de los Procesos.
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   residual de los Procesos y sus tipos de procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRiesgoRRPorProcesoAndTipoProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRiesgoRRPorProcesoAndTipoProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Áreas.
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIGeneralPorArea() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIGeneralPorArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Categorías..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIGeneralPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIGeneralPorCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de los Procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIGeneralPorProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIGeneralPorProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Áreas... 
        '''    Separado por los tipos de procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIPorTipoProcesoPorArea() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIPorTipoProcesoPorArea", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de las Categorías... 
        '''    Separado por los tipos de procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIPorTipoProcesoPorCategoria() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIPorTipoProcesoPorCategoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Análisis del perfil del riesgo
        '''   inherente de los Procesos... 
        '''    Separado por los tipos de procesos..
        '''</summary>
        Friend Shared ReadOnly Property ReportePerfilRIPorTipoProcesoPorProceso() As String
            Get
                Return ResourceManager.GetString("ReportePerfilRIPorTipoProcesoPorProceso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte de Rangos de Evaluación Delphy.
        '''</summary>
        Friend Shared ReadOnly Property ReporteRangosEvaluacionDelphy() As String
            Get
                Return ResourceManager.GetString("ReporteRangosEvaluacionDelphy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Reporte de Resultados de Evaluación Delphy.
        '''</summary>
        Friend Shared ReadOnly Property ReporteResultadosEvaluacionDelphy() As String
            Get
                Return ResourceManager.GetString("ReporteResultadosEvaluacionDelphy", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a % Real en el Riesgo.
        '''</summary>
        Friend Shared ReadOnly Property RR() As String
            Get
                Return ResourceManager.GetString("RR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a 100%.
        '''</summary>
        Friend Shared ReadOnly Property TextoCien() As String
            Get
                Return ResourceManager.GetString("TextoCien", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Rangos de Impacto.
        '''</summary>
        Friend Shared ReadOnly Property TextoRangosImpacto() As String
            Get
                Return ResourceManager.GetString("TextoRangosImpacto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Total de Activos Tangibles.
        '''</summary>
        Friend Shared ReadOnly Property totalActivos() As String
            Get
                Return ResourceManager.GetString("totalActivos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Costos de los Controles.
        '''</summary>
        Friend Shared ReadOnly Property totalCostoControles() As String
            Get
                Return ResourceManager.GetString("totalCostoControles", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Busca una cadena traducida similar a Último Monitoreo.
        '''</summary>
        Friend Shared ReadOnly Property UltimoMonitoreo() As String
            Get
                Return ResourceManager.GetString("UltimoMonitoreo", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
