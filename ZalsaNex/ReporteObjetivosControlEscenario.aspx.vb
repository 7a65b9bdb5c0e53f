Imports Com.Alvozo.Reportes
Public Partial Class ReporteObjetivosControlEscenario
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The report instance comes from the viewer, so setting its values here changes what the
        ' viewer shows.
        Dim rptReporteObjetivosControlEscenario As Com.Alvozo.Reportes.ReporteObjetivosControlEscenario = DirectCast(Me.rvReporteObjetivosControlEscenario.Report, Com.Alvozo.Reportes.ReporteObjetivosControlEscenario)

        ' With no IdEmpresa the report keeps its defaults, and non-numeric values throw on
        ' conversion.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteObjetivosControlEscenario.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteObjetivosControlEscenario.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
