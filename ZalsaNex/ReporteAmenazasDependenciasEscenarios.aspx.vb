Imports Com.Alvozo.Reportes
Public Partial Class ReporteAmenazasDependenciasEscenarios
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The viewer on this page holds a ReporteAmenazasEscenariosCategorias, and the cast must
        ' match that type or it throws.
        Dim rptReporteAmenazasDependenciasEscenarios As Com.Alvozo.Reportes.ReporteAmenazasEscenariosCategorias = DirectCast(Me.rvReporteAmenazasEscenariosCategorias.Report, Com.Alvozo.Reportes.ReporteAmenazasEscenariosCategorias)

        ' Both values are set only when IdEmpresa is present, and IdEstudio is not checked before
        ' CInt.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteAmenazasDependenciasEscenarios.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteAmenazasDependenciasEscenarios.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
