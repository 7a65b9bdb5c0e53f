Option Strict On
Option Explicit On


Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos

    '''<summary>
    '''Control rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesos As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesosYAmenazas

    '''<summary>
    '''Control rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesosYAmenazas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGeneralRiesgoInherentePorCategoriasYProcesosYAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesos

    '''<summary>
    '''Control rvReporteConsolidadoGeneralRiesgoInherentePorProcesos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGeneralRiesgoInherentePorProcesos As Global.Telerik.ReportViewer.WebForms.ReportViewer

End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategorias
    
    '''<summary>
    '''Control rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategorias.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteProcesosYCategoriasYAmenazas

    '''<summary>
    '''Control rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategoriasYAmenazas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGeneralRiesgoInherentePorProcesosYCategoriasYAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRIPorArea

    '''<summary>
    '''Control rvReportePerfilRIPorArea.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReportePerfilRIPorArea As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRIPorCategoria

    '''<summary>
    '''Control rvReportePerfilRIPorCategoria.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReportePerfilRIPorCategoria As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReportePerfilRIPorProceso

    '''<summary>
    '''Control rvReportePerfilRIPorProceso.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReportePerfilRIPorProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualArea

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorAreas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorAreas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualAreaCategoria

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorAreasAndCategorias.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorAreasAndCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualAreaCategoriaAmenaza

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualCategoria

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorCategorias.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorCategorias As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualCategoriaProceso

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorCategoriasAndProcesos.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorCategoriasAndProcesos As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class

Partial Public Class ReporteConsolidadoGeneralRiesgoResidualCategoriaProcesoAmenaza

    '''<summary>
    '''Control rvReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas.
    '''</summary>
    '''<remarks>
    '''Campo generado automáticamente.
    '''Para modificarlo, mueva la declaración del campo del archivo del diseñador al archivo de código subyacente.
    '''</remarks>
    Protected WithEvents rvReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas As Global.Telerik.ReportViewer.WebForms.ReportViewer
End Class
