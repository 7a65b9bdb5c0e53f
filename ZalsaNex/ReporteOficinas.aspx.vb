' Sets IdEmpresa and IdArea on the viewer's ReporteOficinas report from the request on each load,
' each one only if its key is sent.
Imports Com.Alvozo.Reportes

Public Class ReporteOficinas
    Inherits BasePage

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteOficinas = CType(rvReporteOficinas.Report, Com.Alvozo.Reportes.ReporteOficinas)

        If Not IsNothing(Request("IdEmpresa")) Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
        End If
        ' This check does not depend on IdEmpresa, so IdArea can be applied on its own.
        If Not IsNothing(Request("IdArea")) Then
            report.IdArea = CInt(Request("IdArea"))
        End If
    End Sub

End Class
