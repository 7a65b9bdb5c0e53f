Imports Com.Alvozo.Reportes
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Queries the threats documented for the study in the query string. When the result has rows and
''' IdEmpresa is given, it passes the company and study ids to the threat documentation report.
''' Otherwise it shows the no-information label and hides the viewer.
''' </summary>
Public Class ReporteDocumentacionAmenazas
    Inherits BasePage

   Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
      Dim report As Com.Alvozo.Reportes.ReporteDocumentacionAmenazas = Me.rvReporteDocumentacionAmenazas.Report
      Dim daoAmenazaEstudio As IDaoEstudioAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza)

      Dim DB As IDataBase
      Dim tblAmenazaEstudio As DataTable = New DataTable("Table")

      DB = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
      ' Only the first table of the returned dataset is merged in, so rows in any other table do
      ' not count toward the check below.
      tblAmenazaEstudio.Merge(daoAmenazaEstudio.ConsultarEstudioAmenazaPoridEstudioReporte(CInt(Request("IdEstudio"))).Tables(0))
      If tblAmenazaEstudio.Rows.Count > 0 Then
         If IsNothing(Request("IdEmpresa")) = False Then
            report.IdEmpresa = CInt(Request("IdEmpresa"))
            report.IdEstudio = CInt(Request("IdEstudio"))
         End If
      Else
         lblNoInfo.Style.Item("display") = "inline"
         rvReporteDocumentacionAmenazas.Visible = False
      End If
   End Sub

End Class
