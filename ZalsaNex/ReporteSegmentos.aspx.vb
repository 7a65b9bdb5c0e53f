' Sets IdEmpresa, and IdAgente when it is sent, on the ReporteSegmentos report in rvSegmentos on
' each load.
Imports Com.Alvozo.Reportes

Public Class ReporteSegmentos
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim report As Com.Alvozo.Reportes.ReporteSegmentos = CType(rvSegmentos.Report, Com.Alvozo.Reportes.ReporteSegmentos)

        ' This value is read without a presence check, unlike IdAgente, so a non-numeric value
        ' throws.
        report.IdEmpresa = CInt(Request("idEmpresa"))

        If Not IsNothing(Request("IdAgente")) Then
            report.IdAgente = CInt(Request("IdAgente"))
        End If


    End Sub

End Class
