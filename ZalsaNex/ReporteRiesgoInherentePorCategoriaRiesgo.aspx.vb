Imports Com.Alvozo.Reportes
Public Partial Class ReporteRiesgoInherentePorCategoriaRiesgo
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim rptReporteInherente As Com.Alvozo.Reportes.ReporteRiesgoInherentePorCategoriaRiesgo = DirectCast(Me.rvReporteRiesgoInherentePorCategoriaRiesgo.Report, Com.Alvozo.Reportes.ReporteRiesgoInherentePorCategoriaRiesgo)

        ' All four values are read only when IdEmpresa is present, and any non-numeric one throws
        ' InvalidCastException.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteInherente.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteInherente.IdEstudio = CInt(Request("IdEstudio"))
            ' CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
            rptReporteInherente.IdEstudioRelacionado = CInt(Request("IdEstudioRelacionado"))
            rptReporteInherente.VistaReporte = CInt(Request("VistaReporte"))
        End If

    End Sub

End Class
