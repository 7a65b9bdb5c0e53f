Imports Com.Alvozo.Reportes

''' <summary>
''' With IdEmpresa in the query string, sets company, study and scenario ids on the scenario
''' report's level-two variant. If IdEmpresa is absent, none of the three values are read.
''' </summary>
Public Class ReportePerfileriesgoInherentePorEscenarioNivel2
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorEscenarioNivel2 = rvReportePerfileriesgoInherentePorEscenarioNivel2.Report
      If IsNothing(Request("IdEmpresa")) = False Then
         report.IdEmpresa = CInt(Request("IdEmpresa"))
         report.IdEstudio = CInt(Request("IdEstudio"))
         report.IdEscenario = CInt(Request("IdEscenario"))
      End If
   End Sub

End Class
