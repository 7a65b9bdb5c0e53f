' Shows one audit plan's percentage of standards compliance per area, with a chart report, and
' lets the user list findings for an area or drill into its offices. The first request reads the
' company and plan ids from the query string, and later postbacks read them back from hidden
' labels. Choosing an area stores its id in another label, so paging through the findings can
' query the same area again. Business-logic errors from the row commands are shown in the error
' user control.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Public Partial Class VerPorcentajeCumplNormasPorArea
    Inherits BasePage

    ''' <summary>
    ''' These fields start empty on every request, so Page_Load must fill them from the labels
    ''' before any event handler uses them.
    ''' </summary>
    Dim idEmpresa, idPlanAuditoria, idArea As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' The query string is read only on the first request, and the labels then carry the ids
        ' through view state across postbacks.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
                lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)
            End If

        End If
        ' This runs on every request, so later handlers see the same ids as the first one, for
        ' example IdPlanAuditoria=7 stays 7 after a grid click.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        ' lblIdArea is empty until an area's findings have been requested, so idArea stays 0 until
        ' then.
        If Not lblIdArea.Text = "" Then
            idArea = CInt(lblIdArea.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim TblEmpresa As DsEmpresa

        TblEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read; the company id is expected to match a record.
        lblNombreEmpresa.Text = TblEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria As Integer)

        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim TblResultadoFinal As DsAreaAuditoria
        TblResultadoFinal = auditoriaSGR.ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)
        ' The grid and the report are shown only when the plan has at least one area row,
        ' otherwise the grid is hidden.
        If TblResultadoFinal.TblAreaAuditoria.Count <> 0 Then
            gvAreas.DataSource = TblResultadoFinal
            gvAreas.DataBind()
            gvAreas.Visible = True
            generarReporte()
        Else
            gvAreas.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Passes the restored ids to the chart report. Callers must run this after Page_Load has set
    ''' the fields, or the report gets 0 for both ids.
    ''' </summary>
    Protected Sub generarReporte()
        Dim Report As ReporteGraficaCumplNormaPorArea = rvReporteGraficaCumplNormaPorArea.Report
        Report.IdEmpresa = idEmpresa
        Report.IdPlanAuditoria = idPlanAuditoria
        rvReporteGraficaCumplNormaPorArea.Visible = True
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("VerResultadosAuditoriaNormas.aspx" & "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub gvAreas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreas.RowCommand
        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            If e.CommandName = "VER HALLAZGOS" Then
                lblNoHallazgos.Visible = False
                ' The command argument is the area id, not a row index, and it is saved so the
                ' findings pager can query the same area again.
                Dim pos As Integer = CInt(e.CommandArgument)
                lblIdArea.Text = CStr(pos)
                Dim TblHallazgosCumplNormas As DsHallazgoCumplimientoNorma = auditoriaSGR.ConsultarHallazgosCumplNormasPorArea(pos, idPlanAuditoria)
                If TblHallazgosCumplNormas.TblHallazgoCumplimientoNorma.Count <> 0 Then
                    gvHallazgos.DataSource = TblHallazgosCumplNormas
                    gvHallazgos.DataBind()
                    gvHallazgos.Visible = True
                Else
                    gvHallazgos.Visible = False
                    ' An empty result hides the findings grid and shows a localized message
                    ' instead of an empty table.
                    lblNoHallazgos.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoHallzgosPorArea")))
                    lblNoHallazgos.Visible = True
                End If
                Dim clickedButton As LinkButton = DirectCast(e.CommandSource, LinkButton)
                Dim clickedRow As GridViewRow = CType(clickedButton.NamingContainer, GridViewRow)
                Dim lblIdAreaAuditoria As Label = CType(clickedRow.FindControl("lblIdArea"), Label)
                Dim lblNombreArea As Label = CType(clickedRow.FindControl("lblNombreArea"), Label)
                ' The heading is built from the clicked row's own labels, reached through the
                ' button's naming container.
                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblArea") & ": " & lblIdAreaAuditoria.Text & "-" & lblNombreArea.Text
                lblDatos.Visible = True
                ' Rebinding the areas grid also refreshes the chart report on this postback.
                ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)

            ElseIf e.CommandName = "VER OFICINAS" Then
                Dim pos As Integer = CInt(e.CommandArgument)
                Response.Redirect("VerPorcentajeCumplNormasPorOficina.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&IdArea=" & pos)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplNormasPorAreas.aspx" + "?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub gvHallazgos_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvHallazgos.PageIndexChanging
        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' The findings are fetched again because the grid keeps no data source between requests.
        ' CInt fails if no area has been chosen yet.
        Dim TblHallazgosCumplNormas As DsHallazgoCumplimientoNorma = auditoriaSGR.ConsultarHallazgosCumplNormasPorArea(CInt(lblIdArea.Text), idPlanAuditoria)
        gvHallazgos.PageIndex = e.NewPageIndex
        gvHallazgos.DataSource = TblHallazgosCumplNormas
        gvHallazgos.DataBind()
        generarReporte()
    End Sub

    Protected Sub gvAreas_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim tieneOficinas As Label = DirectCast(e.Row.FindControl("lblTieneOficinas"), Label)
            ' The text is compared with "False", so when an area has no offices its sixth cell is
            ' hidden.
            If tieneOficinas.Text = Boolean.FalseString Then
                e.Row.Cells(5).Visible = False
            End If
        End If
    End Sub

End Class
