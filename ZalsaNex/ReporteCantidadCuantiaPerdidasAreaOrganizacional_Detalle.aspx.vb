Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

Public Class ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle
    Inherits BasePage


    ''' <summary>
    ''' Only the company is passed to this report, on every load including postbacks; other request
    ''' keys are not read.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle = _
            CType(rvReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle.Report, Com.Alvozo.Reportes.ReporteCantidadCuantiaPerdidasAreaOrganizacional_Detalle)


        ' Without IdEmpresa the report keeps its default; non-numeric text throws
        ' InvalidCastException.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
        End If

    End Sub

End Class
