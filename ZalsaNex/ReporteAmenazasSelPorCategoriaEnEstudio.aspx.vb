Imports Com.Alvozo.Reportes
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

''' <summary>
''' Sets the company and study ids from the query string on the selected-threats-by-category report.
''' It then queries the selected threats for that study through a data-access object. If none come
''' back, it shows the no-information label and hides the viewer.
''' </summary>
Public Class ReporteAmenazasSelPorCategoriaEnEstudio
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReporteAmenazasSelPorCategoriaEnEstudio = Me.rvAmenazasSelPorCategoriaEnEstudio.Report

      If IsNothing(Request("IdEmpresa")) = False Then
         report.IdEmpresa = CInt(Request("IdEmpresa"))
         report.IdEstudio = CInt(Request("IdEstudio"))
      End If

      Dim _daoRiesgoAmenaza As IDaoEstudioRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
      ' The DAO's typed table is merged into this empty table named "Table", so its row count
      ' decides which branch below runs.
      Dim tblAmenazaEstudio As DataTable = New DataTable("Table")

      tblAmenazaEstudio.Merge(_daoRiesgoAmenaza.ConsultarAmenazasSeleccionadasPorCategoriaEnEstudio(CInt(Request("IdEstudio"))).TblRiesgoAmenazaEstudio)
      If tblAmenazaEstudio.Rows.Count > 0 Then
         If IsNothing(Request("IdEmpresa")) = False Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
            report.IdEstudio = CInt(Request("IdEstudio"))
         End If
      Else
         lblNoInfo.Style.Item("display") = "inline"
         rvAmenazasSelPorCategoriaEnEstudio.Visible = False
      End If

   End Sub

End Class
