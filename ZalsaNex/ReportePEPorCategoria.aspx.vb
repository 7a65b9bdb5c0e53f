Partial Public Class ReportePEPorCategoria
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReportePEPorCategoria = CType(Me.rvReportePEPorCategoria.Report, Com.Alvozo.Reportes.ReportePEPorCategoria)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
        End If
    End Sub

End Class
