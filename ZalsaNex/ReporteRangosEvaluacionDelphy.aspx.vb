Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Unlike the other pages here, inherits Page directly. It fetches the range-evaluation dataset for
''' the study and sets the ids on the report only when its first table has rows and IdEmpresa is
''' present; otherwise it shows the no-information label.
''' </summary>
Public Class ReporteRangosEvaluacionDelphy
    Inherits System.Web.UI.Page

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
      Dim dsImpacto As DsRangoImpacto = servicio.ConsultaReporteDelphyUno(CInt(Request("IdEstudio")))
      If dsImpacto.Tables(0).Rows.Count > 0 Then
         ' The report object is taken from the viewer only inside the branch that has data; the
         ' empty branch just hides the viewer.
         Dim report As Com.Alvozo.Reportes.ReporteRangosEvaluacionDelphy = Me.rvReporteRangosEvaluacionDelphy.Report
         If IsNothing(Request("IdEmpresa")) = False Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
            report.IdEstudio = CInt(Request("IdEstudio"))
         End If
      Else
         lblNoInfo.Style.Item("display") = "inline"
         Me.rvReporteRangosEvaluacionDelphy.Visible = False
      End If
   End Sub
End Class
