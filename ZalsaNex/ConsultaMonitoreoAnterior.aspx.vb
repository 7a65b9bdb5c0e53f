Imports System.Web.UI
Imports Com.Alvozo

Public Class ConsultaMonitoreoAnterior
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim reporte As Com.Alvozo.Reportes.ConsultaMonitoreoAnterior
        ' The request values set below become parameters on the report instance that this viewer
        ' renders.
        reporte = rvMonitoreoAnterior.Report


        ' Only IdEmpresa is checked. A missing IdEstudio or IdPlanMejoramientoGeneral converts to
        ' 0, and non-numeric text throws InvalidCastException.
        If Not IsNothing(Request.Item("IdEmpresa")) Then
            reporte.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
            reporte.IdEstudio = CType(Request.Item("IdEstudio"), Integer)
            reporte.IdPlanMejoramientogeneral = CType(Request.Item("IdPlanMejoramientoGeneral"), Integer)
        End If

    End Sub

End Class
