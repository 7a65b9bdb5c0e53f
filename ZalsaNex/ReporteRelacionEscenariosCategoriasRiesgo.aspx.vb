Imports Com.Alvozo.Reportes
Public Partial Class ReporteRelacionEscenariosCategoriasRiesgo
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The report is the instance held by the viewer, so values assigned to it reach the
        ' rendered output.
        Dim rptReporteRelacionEscenariosCategoriasRiesgo As Com.Alvozo.Reportes.ReporteRelacionEscenariosCategoriasRiesgo = DirectCast(Me.rvReporteRelacionEscenariosCategoriasRiesgo.Report, Com.Alvozo.Reportes.ReporteRelacionEscenariosCategoriasRiesgo)

        ' IdEstudio is read only alongside IdEmpresa, and either value throws InvalidCastException
        ' if it is not numeric.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteRelacionEscenariosCategoriasRiesgo.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteRelacionEscenariosCategoriasRiesgo.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
