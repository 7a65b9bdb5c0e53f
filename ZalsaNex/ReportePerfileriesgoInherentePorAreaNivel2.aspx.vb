Imports Com.Alvozo.Reportes

''' <summary>
''' Level-two variant of the by-area risk profile: when IdEmpresa is present, it sets the company,
''' study and area ids from the query string on the report.
''' </summary>
Public Class ReportePerfileriesgoInherentePorAreaNivel2
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorAreaNivel2 = rvReportePerfileriesgoInherentePorAreaNivel2.Report
      If IsNothing(Request("IdEmpresa")) = False Then
         report.IdEmpresa = CInt(Request("IdEmpresa"))
         report.IdEstudio = CInt(Request("IdEstudio"))
         report.IdArea = CInt(Request("IdArea"))
      End If
   End Sub

End Class
