Imports Com.Alvozo.Reportes
Public Partial Class ReporteRiesgoInherentePorAmenaza
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The report's values are set on the object the viewer holds, and this runs on every load,
        ' postbacks included.
        Dim rptReporteInherente As Com.Alvozo.Reportes.ReporteRiesgoInherentePorAmenaza = DirectCast(Me.rvReporteRiesgoInherentePorAmenaza.Report, Com.Alvozo.Reportes.ReporteRiesgoInherentePorAmenaza)

        ' Without IdEmpresa the report keeps its own defaults, and IdEstudio is read only when
        ' IdEmpresa is present.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteInherente.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteInherente.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
