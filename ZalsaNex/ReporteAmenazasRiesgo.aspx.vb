Imports Com.Alvozo.Reportes

''' <summary>
''' Loads the inherent-risk-by-category data for the study named in the query string. When that data
''' has rows and an IdEmpresa value is present, it hands the company and study ids to the viewer's
''' report. When there are no rows, it shows the no-information label and hides the viewer instead.
''' </summary>
Public Class ReporteAmenazasRiesgo
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReporteAmenazasRiesgo = rvReporteAmenazasRiesgo.Report
      Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
      Dim dsInherente As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio = servicio.ConsultarRiesgoInherentePorCategoriaRiesgo(CInt(Request("IdEstudio")))
      If dsInherente.Tables(0).Rows.Count > 0 Then
         If IsNothing(Request("IdEmpresa")) = False Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
            report.IdEstudio = CInt(Request("IdEstudio"))
         End If
      Else
         lblNoInfo.Style.Item("display") = "inline"
         rvReporteAmenazasRiesgo.Visible = False
      End If
   End Sub

End Class
