Imports Com.Alvozo.Reportes

''' <summary>
''' Passes company and study ids from the query string to the inherent-risk-profile-by-area report,
''' only when an IdEmpresa value is present, with no check that data exists.
''' </summary>
Public Class ReportePerfileriesgoInherentePorArea
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReportePerfileriesgoInherentePorArea = rvReportePerfileriesgoInherentePorArea.Report
      If IsNothing(Request("IdEmpresa")) = False Then
         report.IdEmpresa = CInt(Request("IdEmpresa"))
         report.IdEstudio = CInt(Request("IdEstudio"))
      End If
   End Sub

End Class
