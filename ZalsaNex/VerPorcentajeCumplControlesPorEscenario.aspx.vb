' Shows, for one audit plan, the control compliance percentage of each scenario, as a grid and as
' a chart report. On the first request it reads IdEmpresa and IdPlanAuditoria from the request,
' loads the company name and looks up the study. It then has the service calculate PE and RR per
' scenario, and finally queries and binds the percentages. Both ids are kept in hidden labels, so
' every later postback restores them in Page_Load before any click or row handler uses them. A row
' command lists the findings of one scenario, and the buttons redirect with both ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.Reportes
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms

Public Class VerPorcentajeCumplControlesPorEscenario
    Inherits BasePage

    ''' <summary>
    ''' These fields reset on every request; only idEmpresa and idPlanAuditoria are restored from
    ''' labels, while idEstudio is set only on the first load.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at each load so an error shown by a row command does not stay visible on the next
        ' postback.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
                Call CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = Request.Item("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
                ' The study id must exist before the calculation, and the calculation runs before
                ' the query so the grid shows the freshly computed percentages.
                idEstudio = ObtenerEstudio(idPlanAuditoria)
                Call CalcularPEyRRPorEscenarios(idPlanAuditoria, idEstudio)
                Call ConsultarPorcentajeCumplimientoControlesPorEscenarios(idPlanAuditoria)
            End If
        End If
        ' Page_Load runs before event handlers, so this restore gives RowCommand and both buttons
        ' the ids saved in the labels on the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa
        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dSEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row, so the company is expected to exist.
        lblNombreEmpresa.Text = dSEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Function ObtenerEstudio(ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dSEstudioAuditoria As DsEstudioAuditoria
        dSEstudioAuditoria = servicio.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        ' The id is stored in a label and returned as its text, which the caller converts to
        ' Integer; an empty result has no row 0.
        lblIdEstudio.Text = dSEstudioAuditoria.TblEstudioAuditoria(0).idEstudio
        Return lblIdEstudio.Text
    End Function

    Protected Sub CalcularPEyRRPorEscenarios(ByVal idPlanAuditoria As Integer, ByVal idEstudio As Integer)
        Dim servicio As IAuditoriaSgr
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        servicio.CalcularPEyRRPorEscenariosParaAuditoriaCumplControles(idPlanAuditoria, idEstudio)
    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoControlesPorEscenarios(ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsEscenarios As DsEstudioEscenario
        dsEscenarios = servicio.ConsultarPorcentajeCumplimientoControlesPorEscenarios(idPlanAuditoria)
        ' With no scenarios, the grid is hidden and the report is not configured or shown.
        If dsEscenarios.TblEstudioEscenario.Count <> 0 Then
            gvEscenarios.DataSource = dsEscenarios
            gvEscenarios.DataBind()
            gvEscenarios.Visible = True
            Call generarReporte()
        Else
            gvEscenarios.Visible = False
        End If
    End Sub

    Protected Sub generarReporte()
        ' The viewer's report is cast to its concrete type so the page can set its parameters; on
        ' postbacks these come from the restored fields.
        Dim myReport As ReporteGraficaCumplControlPorEscenario = CType(rvReporteGraficaCumplControlPorEscenario.Report, ReporteGraficaCumplControlPorEscenario)
        myReport.IdEmpresa = idEmpresa
        myReport.IdPlanAuditoria = idPlanAuditoria
        rvReporteGraficaCumplControlPorEscenario.Visible = True
    End Sub

    Protected Sub gvEscenarios_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvEscenarios.RowCommand
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            If e.CommandName = "VER HALLAZGOS" Then
                lblNoHallazgos.Visible = False
                ' CommandArgument is converted to Integer and used as the scenario key for the
                ' findings query.
                Dim id As Integer = e.CommandArgument
                Dim dSHallazgoCumplimientoControl As DsHallazgoCumplimientoControl
                dSHallazgoCumplimientoControl = servicio.ConsultarHallazgosCumplControlesPorEscenario(id)
                If dSHallazgoCumplimientoControl.TblHallazgoCumplimientoControl.Count <> 0 Then
                    gvHallazgos.DataSource = dSHallazgoCumplimientoControl
                    gvHallazgos.DataBind()
                    gvHallazgos.Visible = True
                Else
                    gvHallazgos.Visible = False
                    lblNoHallazgos.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblNoHallzgosPorEscenario"))
                    lblNoHallazgos.Visible = True
                End If
                Dim img As LinkButton
                img = CType(e.CommandSource, LinkButton)
                'Obtenemos el Row del GridView (GridViewRow)
                Dim gvRow As GridViewRow
                ' In a template column the button's naming container is its GridViewRow, which
                ' gives access to the labels of the same row.
                gvRow = CType(img.NamingContainer, GridViewRow)
                Dim lblIdEscenario As Label
                lblIdEscenario = CType(gvRow.FindControl("lblIdEscenario"), Label)
                Dim lblDescripcionEscenario As Label
                lblDescripcionEscenario = CType(gvRow.FindControl("lblDescripcionEscenario"), Label)
                ' With id 3 and description "Fraud", this builds the resource text followed by ":
                ' 3-Fraud".
                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblEscenario") & ": " & lblIdEscenario.Text & "-" & lblDescripcionEscenario.Text
                lblDatos.Visible = True
                ' Rebinding the grid also calls generarReporte again, using the ids restored in
                ' Page_Load.
                Call ConsultarPorcentajeCumplimientoControlesPorEscenarios(idPlanAuditoria)
            End If
        Catch exLogica As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLogica)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids come from the labels restored in Page_Load, so the results page reopens on the
        ' same company and plan.
        Response.Redirect("VerResultadosAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The standalone report page gets the same two ids as the embedded chart.
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplControlesPorEscenario.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

End Class
