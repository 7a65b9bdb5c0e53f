Imports Com.Alvozo.Reportes
Public Partial Class ReporteRelacionAreasCategoriasRiesgo
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' DirectCast returns the viewer's report itself, and it throws if the viewer's report is
        ' not this type.
        Dim rptReporteRelacionAreasCategoriasRiesgo As Com.Alvozo.Reportes.ReporteRelacionAreasCategoriasRiesgo = DirectCast(Me.rvReporteRelacionAreasCategoriasRiesgo.Report, Com.Alvozo.Reportes.ReporteRelacionAreasCategoriasRiesgo)

        ' Only IdEmpresa's presence guards both conversions, so IdEstudio must be numeric whenever
        ' IdEmpresa is sent.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteRelacionAreasCategoriasRiesgo.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteRelacionAreasCategoriasRiesgo.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
