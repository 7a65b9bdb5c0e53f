' Shows per-office norm compliance percentages for one audit plan and area as a grid and a chart,
' and lists the findings of any office the user picks. Query-string ids are read only on the first
' request and copied into labels. Every request then reloads the fields from those labels, so the
' postback handlers see the same ids. Picking an office loads its findings and rebinds the office
' grid. Paging the findings reruns the query with the office id kept in a label.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class VerPorcentajeCumplNormasPorOficina
    Inherits BasePage
    ''' <summary>
    ''' These fields start at 0 on every request and are refilled from the labels at the end of
    ''' Page_Load, which runs before postback event handlers.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idArea As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' If IdArea is absent but IdPlanAuditoria is present, idArea stays 0 and 0 is passed to
        ' the query.
        If Not IsPostBack Then
            If IsNothing(Request("IdEmpresa")) = False Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If IsNothing(Request("IdArea")) = False Then
                idArea = Request("IdArea")
                lblIdArea.Text = idArea
            End If
            If IsNothing(Request("IdPlanAuditoria")) = False Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
                ConsultarPorcentajeCumplimientoNormasPorOficinas(idPlanAuditoria, idArea)

            End If
        End If
        ' An empty label means the parameter never arrived, so the field keeps 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim Servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim Dataset As DsEmpresa = Servicio.CargarEmpresa(IdEmpresa)
        ' Requires at least one company row, since row 0 is read directly.
        lblNombreEmpresa.Text = Dataset.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoNormasPorOficinas(ByVal idPlanAuditoria As Integer, ByVal idArea As Integer)
        Dim ServicioAuditoriSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim BDS As DsOficinaAuditoria
        BDS = ServicioAuditoriSGR.ConsultarPorcentajeCumplimientoNormasPorOficinas(idPlanAuditoria, idArea)
        ' With no rows the grid is hidden and generarReporte is skipped, so the chart keeps
        ' whatever visibility it already had.
        If BDS.TblOficinaAuditoria.Count <> 0 Then
            gvOficinas.DataSource = BDS
            gvOficinas.DataBind()
            gvOficinas.Visible = True

            generarReporte()
        Else
            gvOficinas.Visible = False
        End If
    End Sub

    Protected Sub generarReporte()

        Dim rbOficina As Com.Alvozo.Reportes.ReporteGraficaCumplNormaPorOficina = rvReporteGraficaCumplNormaPorOficina.Report
        rbOficina.IdArea = idArea
        rbOficina.IdPlanAuditoria = idPlanAuditoria
        rvReporteGraficaCumplNormaPorOficina.Visible = True

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Only company and plan are passed back; the area is not part of the return address.
        Response.Redirect("VerPorcentajeCumplNormasPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub gvOficinas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvOficinas.RowCommand
        Dim ServicioAuditoriSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim BDS As DsHallazgoCumplimientoNorma
        Try
            If (e.CommandName = "VER HALLAZGOS") Then
                lblNoHallazgos.Visible = False

                ' The office id is converted implicitly from CommandArgument. It is saved in
                ' lblIdOficina so that paging can repeat this same findings query.
                Dim idOficina As Integer = e.CommandArgument
                lblIdOficina.Text = idOficina
                BDS = ServicioAuditoriSGR.ConsultarHallazgosCumplNormasPorOficina(idOficina, idPlanAuditoria)
                If BDS.TblHallazgoCumplimientoNorma.Count <> 0 Then
                    gvHallazgos.DataSource = BDS
                    gvHallazgos.DataBind()
                    gvHallazgos.Visible = True
                Else
                    gvHallazgos.Visible = False
                    lblNoHallazgos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoHallzgosPorArea"))
                    lblNoHallazgos.Visible = True
                End If

                ' The clicked LinkButton's naming container is its grid row, which holds the id
                ' and name labels used for the heading.
                Dim btn As LinkButton = CType(e.CommandSource, LinkButton)
                Dim rowNeEditar As GridViewRow = CType(btn.NamingContainer, GridViewRow)

                Dim lblIdOficinaFila As Label = CType(rowNeEditar.FindControl("lblIdOficina"), Label)
                Dim lblNombreOficina As Label = CType(rowNeEditar.FindControl("lblNombreOficina"), Label)

                lblDatos.Text = GetGlobalResourceObject("Idioma", "lblOficina") & ": " & lblIdOficinaFila.Text & "-" & lblNombreOficina.Text
                lblDatos.Visible = True

                ' Rebinding also resets the chart parameters when the office grid has rows.
                ConsultarPorcentajeCumplimientoNormasPorOficinas(idPlanAuditoria, idArea)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteCumplControlesPorAreas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    Protected Sub gvHallazgos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvHallazgos.PageIndexChanging
        Dim serviceHallazgos As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        ' The office id comes from the label that RowCommand filled, and it is converted
        ' implicitly to Integer.
        Dim Dataset As DsHallazgoCumplimientoNorma = serviceHallazgos.ConsultarHallazgosCumplNormasPorOficina(lblIdOficina.Text, idPlanAuditoria)
        ' The new page index is set before DataBind so the bind renders the requested page.
        gvHallazgos.PageIndex = e.NewPageIndex
        gvHallazgos.DataSource = Dataset
        gvHallazgos.DataBind()
        generarReporte()

    End Sub
End Class
