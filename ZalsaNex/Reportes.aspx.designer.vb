Option Strict On
Option Explicit On


Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProceso
    
    '''<summary>
    '''rvReporteConsolidadoGralRRPorProcesos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorProcesos As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProcesoCategoria
    
    '''<summary>
    '''rvReporteConsolidadoGralRRPorProcesosAndCategorias control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorProcesosAndCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualProcesoCategoriaAmenaza
    
    '''<summary>
    '''rvReporteConsolidadoGralRRPorProcesosAndCategoriasAndAmenazas control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorProcesosAndCategoriasAndAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteDeFechasUltimosMonitoreos
    
    '''<summary>
    '''rvReporteDeFechasUltimosMonitoreos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteDeFechasUltimosMonitoreos As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRiesgoRRPorArea
    
    '''<summary>
    '''rvReportePerfilRiesgoRRPorArea control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfilRiesgoRRPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRiesgoRRPorCategoria
    
    '''<summary>
    '''rvReportePerfilRiesgoRRPorCategoria control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfilRiesgoRRPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRiesgoRRPorProceso
    
    '''<summary>
    '''rvReportePerfilRiesgoRRPorProceso control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReportePerfilRiesgoRRPorProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteCaracterizacionAplicacion
    
    '''<summary>
    '''rvReporteCaracterizacionAplicacion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCaracterizacionAplicacion As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteCaracterizacionProcesos
    
    '''<summary>
    '''rvReporteCaracterizacionProcesos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteCaracterizacionProcesos As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteFichaTecnicaAplicacion
    
    '''<summary>
    '''rvReporteFichaTecnicaAplicacion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteFichaTecnicaAplicacion As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazaDependencia
    
    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''rvReporteAmenazaDependencia control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazaDependencia As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazaEscenario
    
    '''<summary>
    '''lblNoInfo control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblNoInfo As Global.System.Web.UI.WebControls.Label
    
    '''<summary>
    '''rvReporteAmenazaEscenario control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazaEscenario As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazasAgenteGenerador
    
    '''<summary>
    '''rvReporteAmenazasAgenteGenerador control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazasAgenteGenerador As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazaSegmento
    
    '''<summary>
    '''rvReporteAmenazaSegmento control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazaSegmento As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazasEstudio
    
    '''<summary>
    '''rvReporteAmenazasEstudio control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazasEstudio As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteAmenazasPosiblesRiesgoCritico
    
    '''<summary>
    '''rvReporteAmenazasPosiblesRiesgoCritico control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents rvReporteAmenazasPosiblesRiesgoCritico As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
