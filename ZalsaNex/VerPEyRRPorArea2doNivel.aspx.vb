' Shows, for one area of a company's current BCP monitoring, either activities or categories with
' their existing protection, a chart and a drill-down grid of requirements. On the first load,
' Page_Load reads IdEmpresa, IdArea and Pagina from the request, finds the current monitoring id,
' and then binds one of the two grids according to Pagina. The ids are kept in labels across
' postbacks and copied back into the page fields on every load, so later event handlers can use
' them.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Public Class VerPEyRRPorArea2doNivel
    Inherits BasePage

    ''' <summary>
    ''' These fields start empty on each request. Page_Load refills them from the labels, and it
    ''' runs before the click and RowCommand handlers that read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idArea As Integer
    Dim idPagina As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ' This fills lblIdMonitoreoBcp, which the Pagina branch below reads. IdEmpresa
                ' therefore has to arrive together with Pagina for the grids to get a monitoring
                ' id.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdArea")) Then
                idArea = CInt(Request("IdArea"))
                lblIdArea.Text = idArea

            End If
            If Not IsNothing(Request("Pagina")) Then
                idPagina = CInt(Request("Pagina"))
                lblIdPagina.Text = idPagina
                ' Pagina 1 selects the activity view; any other value selects the category view.
                If idPagina = 1 Then
                    lblRutaActividad.Visible = True
                    lblTituloActividad.Visible = True
                    consultarActividadesPorArea(idArea, lblIdMonitoreoBcp.Text)
                Else
                    lblRutaCategoria.Visible = True
                    lblTituloCategoria.Visible = True
                    consultarCategoriasPorArea(idArea, lblIdMonitoreoBcp.Text)
                End If
            End If
        End If
        ' On postbacks this block is the only thing that sets the fields, using what the labels
        ' kept from the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdPagina.Text <> "" Then
            idPagina = CInt(lblIdPagina.Text)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(IdEmpresa As Integer)
        Dim LN As IConfiguracionEmpresa
        LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa
        DsEmpresa = LN.CargarEmpresa(IdEmpresa)
        ' This reads row 0 directly, so the company must exist.
        lblNombreEmpresa.Text = DsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(idEmpresa As Integer)
        Dim ObjetoDs As DsMonitoreoBcp
        Dim LN As BCP.IMonitoreoBcp
        LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ObjetoDs = LN.CargarMonitoreoActualDeBcp(idEmpresa)
        ' If there is no current monitoring, the label keeps its earlier text, which is empty on a
        ' first load. The caller ignores the returned label text.
        If ObjetoDs.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = ObjetoDs.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function


    Protected Sub consultarActividadesPorArea(idArea As Integer, idMonitoreo As Integer)
        Dim LN As BCP.IMonitoreoBcp
        LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim ds As DsAreaMonitoreoBcp
        ' The service gets the label text rather than the idMonitoreo parameter. Both carry the
        ' same value here.
        ds = LN.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(idArea, lblIdMonitoreoBcp.Text)
        gvProtExistenteActividad.DataSource = ds
        gvProtExistenteActividad.DataBind()
        gvProtExistenteActividad.Visible = True
        ' The chart is refreshed whenever the activity grid is bound.
        generarGrafica()
    End Sub

    Protected Sub gvProtExistenteActividad_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteActividad.RowCommand
        Try
            If (e.CommandName = "VER") Then
                Dim idActividad As Integer = CInt(e.CommandArgument)

                Dim LN As BCP.IMonitoreoBcp
                LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim ds As DsRequerimientoBcp
                ' idArea is the field that Page_Load restored from lblIdArea on this postback.
                ds = LN.ConsultarRequerimientosAsociadosActividadAndAreaEnMonitoreoActual(idActividad, idArea, lblIdMonitoreoBcp.Text)
                If ds.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = ds
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True
                    ' The activity grid and the chart are bound again only when requirements were
                    ' found. When none are found, only the requirements grid is hidden.
                    consultarActividadesPorArea(idArea, lblIdMonitoreoBcp.Text)
                Else
                    gvRequerimiento.Visible = False
                End If
            End If

        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control. Any other exception
            ' leaves the handler.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub consultarCategoriasPorArea(idArea As Integer, idMonitoreo As Integer)
        Dim LN As BCP.IMonitoreoBcp
        LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim ds As DsAreaMonitoreoBcp
        ' This mirrors the activity query, but it uses the category service method.
        ds = LN.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(idArea, lblIdMonitoreoBcp.Text)
        gvProtExistenteCategoria.DataSource = ds
        gvProtExistenteCategoria.DataBind()
        gvProtExistenteCategoria.Visible = True
        generarGrafica()
    End Sub

    Protected Sub gvProtExistenteCategoria_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteCategoria.RowCommand
        Try
            If (e.CommandName = "VER") Then
                Dim idCategoria As Integer = CInt(e.CommandArgument)

                Dim LN As BCP.IMonitoreoBcp
                LN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
                Dim ds As DsRequerimientoBcp
                ds = LN.ConsultarRequerimientosAsociadosACategoriaAndAreaEnMonitoreoActual(idCategoria, idArea, lblIdMonitoreoBcp.Text)
                If ds.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = ds
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True
                    ' This rebinds the category grid and chart after showing the requirements,
                    ' matching the activity handler.
                    consultarCategoriasPorArea(idArea, lblIdMonitoreoBcp.Text)
                Else
                    gvRequerimiento.Visible = False
                End If
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub generarGrafica()
        Dim report As ReporteGraficaPEPorArea2doNivel
        ' The viewer's report is cast to the PE-per-area chart type so its parameters can be set.
        report = rvReporteGraficaPEPorArea2doNivel.Report

        ' All three labels must hold numbers. After the first load's Pagina branch, they do.
        report.IdArea = CInt(lblIdArea.Text)
        report.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        ' The report receives the page number, so it can tell the activity view from the category
        ' view.
        report.IdPagina = CInt(lblIdPagina.Text)
        rvReporteGraficaPEPorArea2doNivel.Visible = True
    End Sub


    Protected Sub gvProtExistenteActividad_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProtExistenteActividad.RowDataBound

        ' Header and footer rows have no lblColor, so only data rows are styled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lbl As Label = DirectCast(e.Row.FindControl("lblColor"), Label)
            ' The colour word in lblColor styles cells 3 and 5, the fourth and sixth columns. For
            ' example, "naranja" gives an orange background with white text. Any other word keeps
            ' the default style.
            Select Case lbl.Text
                Case "rojo"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.White
                    e.Row.Cells(5).BackColor = System.Drawing.Color.Red
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.White
                Case "amarillo"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.Black
                    e.Row.Cells(5).BackColor = System.Drawing.Color.Yellow
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.White
                    e.Row.Cells(5).BackColor = System.Drawing.Color.Orange
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(3).ForeColor = System.Drawing.Color.Black
                    e.Row.Cells(5).BackColor = System.Drawing.Color.LightGreen
                    e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
            End Select
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' This goes back to the first-level area page, passing the company and the current
        ' monitoring id.
        Response.Redirect("VerPEyRRPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Pagina 1 opens the activity report and Pagina 2 the category report. Any other value
        ' leaves the page without redirecting.
        If idPagina = 1 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorAreaAndActividad.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdArea=" & idArea)
        ElseIf idPagina = 2 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorAreaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdArea=" & idArea)
        End If
    End Sub

End Class
