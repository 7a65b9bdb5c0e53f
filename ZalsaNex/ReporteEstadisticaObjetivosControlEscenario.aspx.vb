Imports Com.Alvozo.Reportes
Public Partial Class ReporteEstadisticaObjetivosControlEscenario
    Inherits BasePage

    ''' <summary>
    ''' Método que se ejecuta cada que un usuario accede a la página
    ''' </summary>
    ''' <param name="sender">Objeto que envía el llamado</param>
    ''' <param name="e">Argumentos del envío del llamado</param>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Values set on this object reach the viewer's report, and the cast fails if the viewer
        ' holds another type.
        Dim rptReporteEstadisticaObjetivosControlEscenario As Com.Alvozo.Reportes.ReporteEstadisticaObjetivosControlEscenario = DirectCast(Me.rvReporteEstadisticaObjetivosControlEscenario.Report, Com.Alvozo.Reportes.ReporteEstadisticaObjetivosControlEscenario)

        ' Without IdEmpresa no values are set and the report keeps its defaults. With it,
        ' IdEstudio must also be numeric.
        If IsNothing(Request("IdEmpresa")) = False Then
            rptReporteEstadisticaObjetivosControlEscenario.IdEmpresa = CInt(Request("IdEmpresa"))
            rptReporteEstadisticaObjetivosControlEscenario.IdEstudio = CInt(Request("IdEstudio"))
        End If

    End Sub

End Class
