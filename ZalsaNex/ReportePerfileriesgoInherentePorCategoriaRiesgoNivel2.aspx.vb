Imports Com.Alvozo.Reportes

''' <summary>
''' With IdEmpresa in the query string, sets company, study and risk category ids on the category
''' report's level-two variant. All three are read with CInt, so each must parse as an integer.
''' </summary>
Public Class ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorCategoriaRiesgoNivel2 = rvReportePerfileriesgoInherentePorCategoriaRiesgoNivel2.Report
      If IsNothing(Request("IdEmpresa")) = False Then
         report.IdEmpresa = CInt(Request("IdEmpresa"))
         report.IdEstudio = CInt(Request("IdEstudio"))
         report.IdCategoriaRiesgo = CInt(Request("IdCategoriaRiesgo"))
      End If
   End Sub

End Class
