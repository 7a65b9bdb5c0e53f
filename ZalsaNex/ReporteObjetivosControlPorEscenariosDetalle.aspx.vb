Partial Public Class ReporteObjetivosControlPorEscenariosDetalle
    Inherits BasePage


    ''' <summary>
    ''' Executes on every load, postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ReporteObjetivosControlPorEscenariosDetalle
        reporte = rvReporteObjetivosControlPorEscenariosDetalle.Report
        ' IdEmpresa alone gates the block; IdEstudio is assigned from the request even when it
        ' carries no value.
        If Not IsNothing(Request("IdEmpresa")) Then
            reporte.IdEmpresa = Request("IdEmpresa")
            reporte.IdEstudio = Request("IdEstudio")
        End If
    End Sub

End Class
