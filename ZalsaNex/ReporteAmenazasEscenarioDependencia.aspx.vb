Imports Com.Alvozo.Reportes
Public Partial Class ReporteAmenazasEscenarioDependencia
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The values are written into the report instance the viewer already holds, so the viewer
        ' renders with them.
        Dim rptReporteAmenazasDependenciasEscenarios As Com.Alvozo.Reportes.ReporteAmenazasEscenarioDependencia = DirectCast(Me.rvReporteAmenazasEscenarioDependencia.Report, Com.Alvozo.Reportes.ReporteAmenazasEscenarioDependencia)

        ' When IdEmpresa is absent nothing is set and the report uses its own defaults.
        ' Non-numeric text throws on conversion.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteAmenazasDependenciasEscenarios.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteAmenazasDependenciasEscenarios.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
