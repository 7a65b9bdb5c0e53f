Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

Public Class ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen
    Inherits BasePage


    ''' <summary>
    ''' Runs on every load and only writes report properties; with neither trigger key in the
    ''' request the report's defaults stay.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim report As Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen = CType(rvReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen.Report, Com.Alvozo.Reportes.ReporteCantCuantiaPerdidasLineaOperativaPorRango_Resumen)

        If Not IsNothing(Request.Item("RangoDesde")) Then

            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)

            ' Request.Item searches query string, form, cookies and server variables in turn, so
            ' either a link or a posted field can supply these bounds.
            report.RangoDesde = CType(Request.Item("RangoDesde"), Decimal)
            report.RangoHasta = CType(Request.Item("RangoHasta"), Decimal)

            report.RangoCuantia = CType(Request.Item("RangoCuantia"), Boolean)

        End If


        If Not IsNothing(Request.Item("FechaDesde")) Then

            report.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)


            ' A missing FechaHasta becomes DateTime.MinValue; unparsable date text throws
            ' InvalidCastException and stops the page load.
            report.FechaDesde = CType(Request.Item("FechaDesde"), DateTime)
            report.FechaHasta = CType(Request.Item("FechaHasta"), DateTime)

            report.RangoCuantia = CType(Request.Item("RangoCuantia"), Boolean)

        End If


    End Sub

End Class
