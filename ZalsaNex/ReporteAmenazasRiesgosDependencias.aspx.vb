Imports Com.Alvozo.Reportes
Public Partial Class ReporteAmenazasRiesgosDependencias
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The report object is taken from the viewer so that values set on it reach the rendered
        ' report.
        Dim rptReporteAmenazasRiesgosDependencias As Com.Alvozo.Reportes.ReporteAmenazasRiesgosDependencias = DirectCast(Me.rvReporteAmenazasRiesgosDependencias.Report, Com.Alvozo.Reportes.ReporteAmenazasRiesgosDependencias)

        ' Missing IdEmpresa leaves the report's defaults in place, and present but non-numeric
        ' values throw.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteAmenazasRiesgosDependencias.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteAmenazasRiesgosDependencias.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
