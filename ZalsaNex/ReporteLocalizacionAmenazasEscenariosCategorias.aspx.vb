Imports Com.Alvozo.Reportes
Public Partial Class ReporteLocalizacionAmenazasEscenariosCategorias
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Values assigned here change the report the viewer already holds, and the cast must match
        ' its type exactly or by inheritance.
        Dim rptReporteLocalizacionAmenazasEscenariosCategorias As Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosCategorias = DirectCast(Me.rvReporteLocalizacionAmenazasEscenariosCategorias.Report, Com.Alvozo.Reportes.ReporteLocalizacionAmenazasEscenariosCategorias)

        ' IdEstudio is converted only when IdEmpresa is present, and non-numeric text in either
        ' throws InvalidCastException.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteLocalizacionAmenazasEscenariosCategorias.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteLocalizacionAmenazasEscenariosCategorias.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
