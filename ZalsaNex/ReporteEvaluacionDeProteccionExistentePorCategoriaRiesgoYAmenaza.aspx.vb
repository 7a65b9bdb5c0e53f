Imports Com.Alvozo.Reportes

Public Class ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Declared in the page markup; Page_Load casts its Report to the class of the same name, which
    ''' fails if the viewer holds another type.
    ''' </summary>
    Protected WithEvents rvReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza As Global.Telerik.ReportViewer.WebForms.ReportViewer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim oReporte As Com.Alvozo.Reportes.ReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza
        oReporte = rvReporteEvaluacionDeProteccionExistentePorCategoriaRiesgoYAmenaza.Report

        ' The block is gated on IdEmpresa only: IdEstudio and IdMonitoreo are copied even when
        ' they are missing from the request.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            oReporte.IdEmpresa = Request.Item("IdEmpresa")
            oReporte.IdEstudio = Request.Item("IdEstudio")
            oReporte.IdMonitoreo = Request.Item("IdMonitoreo")
        End If

    End Sub

End Class
