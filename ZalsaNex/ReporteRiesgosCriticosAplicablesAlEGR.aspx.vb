Imports Com.Alvozo.Reportes
Public Partial Class ReporteRiesgosCriticosAplicablesAlEGR
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' DirectCast throws unless the viewer's report is this report type or derives from it.
        Dim rptReporteInherente As Com.Alvozo.Reportes.ReporteRiesgosCriticosAplicablesAlEGR = DirectCast(Me.rvReporteRiesgosCriticosAplicablesAlEGR.Report, Com.Alvozo.Reportes.ReporteRiesgosCriticosAplicablesAlEGR)
        ' Only the presence of IdEmpresa is tested, so IdEstudio must then be numeric or CInt
        ' throws.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteInherente.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteInherente.IdEstudio = CInt(Request("IdEstudio"))
        End If
    End Sub

End Class
