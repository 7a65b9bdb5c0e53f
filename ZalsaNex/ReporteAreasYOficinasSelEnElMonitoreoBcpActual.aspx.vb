Imports Com.Alvozo.Reportes

Public Class ReporteAreasYOficinasSelEnElMonitoreoBcpActual
    Inherits BasePage

    ''' <summary>
    ''' Runs on every load, postbacks included, because nothing checks IsPostBack.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objReporte As Com.Alvozo.Reportes.ReporteAreasYOficinasSelEnElMonitoreoBcpActual
        ' A type mismatch surfaces as InvalidCastException during Load.
        objReporte = DirectCast(rvReporteAreasYOficinasSelEnElMonitoreoBcpActual.Report, Com.Alvozo.Reportes.ReporteAreasYOficinasSelEnElMonitoreoBcpActual)

        ' IdEmpresa is the only parameter set, and only when the request supplies it.
        If Not IsNothing(Request("IdEmpresa")) Then
            objReporte.IdEmpresa = Request("IdEmpresa")
        End If

    End Sub

End Class
