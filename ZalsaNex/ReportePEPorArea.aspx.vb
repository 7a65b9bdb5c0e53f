Partial Public Class ReportePEPorArea
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Obtiene una instancia del reporte

        Dim reporte As Com.Alvozo.Reportes.ReportePEPorArea = CType(Me.rvReportePEPorArea.Report, Com.Alvozo.Reportes.ReportePEPorArea)

        'Asigna los parámetros por URL (si es que existen) al reporte
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdMonitoreoBcp = Request("IdMonitoreoBcp")
        End If
    End Sub

End Class
