' Shows, for one key activity in a company's current BCP monitoring, the existing protection
' broken down either by area or by category, together with a chart and the requirements behind a
' chosen row. On the first request Page_Load reads IdEmpresa, IdActividadCritica and Pagina from
' the query string, looks up the company name and current monitoring id, and binds the area grid
' when Pagina is 1 or the category grid otherwise. Each binding then pushes the same ids into the
' chart report. The ids are kept in labels across postbacks and copied back into fields on every
' request, so row commands and buttons can use them.
Imports LogicaNegocio.BCP
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes
Imports Core
Imports System.Web
Imports System.Web.UI.WebControls

Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing

Public Class VerPEyRRPorActividadClave2doNivel
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on every request and hold values only after Page_Load reads them
    ''' from the query string or the labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer
    Private idActividadCritica As Integer
    Private idPagina As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Order matters here: the company block fills lblIdMonitoreoBcp, and the activity id is
        ' set before Pagina, because the grid queries below parse that label and use the activity
        ' id.
        If Not IsPostBack Then
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)

            End If
            If Not IsNothing(Request.Item("IdActividadCritica")) Then
                idActividadCritica = CInt(Request.Item("IdActividadCritica"))
                lblIdActividadCritica.Text = idActividadCritica
            End If
            If Not IsNothing(Request.Item("Pagina")) Then
                idPagina = CInt(Request.Item("Pagina"))
                lblIdPagina.Text = idPagina

                ' Pagina 1 selects the area breakdown, and any other value, for example 2, selects
                ' categories. Each branch shows its own route and title labels.
                If idPagina = 1 Then
                    lblRutaArea.Visible = True
                    lblTituloArea.Visible = True

                    consultarAreasPorActividad(idActividadCritica, CInt(lblIdMonitoreoBcp.Text))
                Else
                    lblRutaCategoria.Visible = True
                    lblTituloCategoria.Visible = True

                    consultarCategoriasPorActividad(idActividadCritica, CInt(lblIdMonitoreoBcp.Text))
                End If

            End If
        End If

        ' This runs on postbacks too. Restoring the fields from the labels lets the row-command
        ' and button handlers, which run after Load, see the ids from the first request.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If

        If lblIdActividadCritica.Text <> "" Then
            idActividadCritica = CInt(lblIdActividadCritica.Text)
        End If

        If lblIdPagina.Text <> "" Then
            idPagina = CInt(lblIdPagina.Text)
        End If

    End Sub

    ''' <summary>
    ''' Takes the first row of the returned company table, so it relies on the lookup returning at
    ''' least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Writes the current monitoring id into lblIdMonitoreoBcp only when a row exists. Otherwise
    ''' the label keeps its previous text, and later CInt calls on it depend on that.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
        Dim dsMonitoreoBcp As Com.Alvozo.LogicaNegocio.DsMonitoreoBcp
        dsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text

    End Function

    ''Consulta la protecion existente de las areas d la empresa
    Protected Sub consultarAreasPorActividad(idActividadCritica As Integer, idMonitoreo As Integer)

        ' The query uses the monitoring id held in lblIdMonitoreoBcp. The result is bound to the
        ' area grid, then generarGrafica aligns the chart with the same activity, monitoring and
        ' page ids.
        Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
        Dim dsActividadMonitoreo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo
        dsActividadMonitoreo = servicioMonitoreoBcp.ConsultarProteccionExistenteDeAreasPorActividadEnMonitoreoActual(idActividadCritica, lblIdMonitoreoBcp.Text)

        gvProtExistenteArea.DataSource = dsActividadMonitoreo
        gvProtExistenteArea.DataBind()
        gvProtExistenteArea.Visible = True

        generarGrafica()
    End Sub
    ''' <summary>
    ''' Handles the VER command from an area row. The command argument is parsed as an integer and
    ''' sent with the activity and monitoring ids to fetch the linked requirements.
    ''' </summary>
    Protected Sub gvProtExistenteArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteArea.RowCommand
        Try
            If e.CommandName = "VER" Then
                Dim index As Integer = CInt(e.CommandArgument)

                Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
                Dim DsRequerimientoBcp As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp
                DsRequerimientoBcp = servicioMonitoreoBcp.ConsultarRequerimientosAsociadosAreaAndActividadClaveEnMonitoreoActual(idActividadCritica, index, CInt(lblIdMonitoreoBcp.Text))
                ' When requirements exist, the requirement grid is shown and the area grid and
                ' chart are queried again. When none exist, only the requirement grid is hidden.
                If DsRequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = DsRequerimientoBcp
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True

                    ''Actualizar reporte grafico
                    consultarAreasPorActividad(idActividadCritica, CInt(lblIdMonitoreoBcp.Text))
                Else
                    gvRequerimiento.Visible = False
                End If
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''consulta las categorias
    Protected Sub consultarCategoriasPorActividad(idActividadCritica As Integer, idMonitoreo As Integer)

        ' This is the category counterpart of consultarAreasPorActividad: it binds the category
        ' grid from the label-held monitoring id and then refreshes the chart.
        Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
        Dim dsActividadMonitoreo As Com.Alvozo.LogicaNegocio.DsActividadMonitoreo
        dsActividadMonitoreo = servicioMonitoreoBcp.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(idActividadCritica, lblIdMonitoreoBcp.Text)

        gvProtExistenteCategoria.DataSource = dsActividadMonitoreo
        gvProtExistenteCategoria.DataBind()

        gvProtExistenteCategoria.Visible = True

        generarGrafica()
    End Sub
    ''' <summary>
    ''' Mirrors the area row command but fetches requirements by category. On results it rebinds the
    ''' category grid and chart, and otherwise it only hides the requirement grid.
    ''' </summary>
    Protected Sub gvProtExistenteCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvProtExistenteCategoria.RowCommand
        Try
            If e.CommandName = "VER" Then
                Dim index As Integer = CInt(e.CommandArgument)

                Dim servicioMonitoreoBcp As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp), Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp)
                Dim DsRequerimientoBcp As Com.Alvozo.LogicaNegocio.DsRequerimientoBcp
                DsRequerimientoBcp = servicioMonitoreoBcp.ConsultarRequerimientosAsociadosCategoriaAndActividadClaveEnMonitoreoActual(idActividadCritica, index, CInt(lblIdMonitoreoBcp.Text))

                If DsRequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    gvRequerimiento.DataSource = DsRequerimientoBcp
                    gvRequerimiento.DataBind()
                    gvRequerimiento.Visible = True

                    ''Actualizar reporte grafico
                    consultarCategoriasPorActividad(idActividadCritica, CInt(lblIdMonitoreoBcp.Text))
                Else
                    gvRequerimiento.Visible = False
                End If
            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''valida los datos para generar la grafica
    Protected Sub generarGrafica()
        ' Casts the viewer's report to the second-level activity chart and passes it the activity,
        ' monitoring and page ids from the labels. All three labels must hold integer text or CInt
        ' throws. IdPagina lets the report pick area or category data.
        Dim reporteGraficaPEPorActividad2doNivel As ReporteGraficaPEPorActividad2doNivel
        reporteGraficaPEPorActividad2doNivel = CType(rvReporteGraficaPEPorActividad2doNivel.Report, ReporteGraficaPEPorActividad2doNivel)

        reporteGraficaPEPorActividad2doNivel.IdActividadCritica = CInt(lblIdActividadCritica.Text)
        reporteGraficaPEPorActividad2doNivel.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

        reporteGraficaPEPorActividad2doNivel.IdPagina = CInt(lblIdPagina.Text)
        rvReporteGraficaPEPorActividad2doNivel.Visible = True
    End Sub

    ''' <summary>
    ''' Only the area grid has this handler, so category rows keep their default styling.
    ''' </summary>
    protected Sub gvProtExistenteArea_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvProtExistenteArea.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Each data row carries a label with a color word. Header and footer rows are skipped
            ' by the check above.
            Dim lblColor As Label = DirectCast(e.Row.FindControl("lblColor"), Label)

            Dim color As String = lblColor.Text

            ' Define el color de fondo de las celdas en la columna 3 (PEni) y la columna 5 (RRni).
            If color = "rojo" Then
                e.Row.Cells(3).BackColor = Drawing.Color.Red
                e.Row.Cells(3).ForeColor = System.Drawing.Color.White
                e.Row.Cells(5).BackColor = Drawing.Color.Red
                e.Row.Cells(5).ForeColor = System.Drawing.Color.White
            ElseIf color = "amarillo" Then
                e.Row.Cells(3).BackColor = Drawing.Color.Yellow
                e.Row.Cells(3).ForeColor = System.Drawing.Color.Black
                e.Row.Cells(5).BackColor = Drawing.Color.Yellow
                e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
            ElseIf color = "verde" Then
                e.Row.Cells(3).BackColor = Drawing.Color.LightGreen
                e.Row.Cells(3).ForeColor = System.Drawing.Color.Black
                e.Row.Cells(5).BackColor = Drawing.Color.LightGreen
                e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
            ElseIf color = "naranja" Then
                e.Row.Cells(3).BackColor = Drawing.Color.Orange
                e.Row.Cells(3).ForeColor = System.Drawing.Color.Black
                e.Row.Cells(5).BackColor = Drawing.Color.Orange
                e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' idPagina comes from lblIdPagina restored in Page_Load. A value of 1 opens the area
        ' report and 2 opens the category report; any other value makes the click do nothing.
        ' Example: company 7, monitoring label "12", activity 3 builds
        ' "...ReportePEPorActividadAndArea.aspx?IdEmpresa=7&IdMonitoreoBcp=12&IdActividadCritica=3".
        If idPagina = 1 Then
            Response.Redirect(("../Reportes/BCP/ReportePEPorActividadAndArea.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdActividadCritica=" & idActividadCritica))
        ElseIf idPagina = 2 Then
            Response.Redirect(("../Reportes/BCP/ReportePEPorActividadAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdActividadCritica=" & idActividadCritica))
        End If

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the first-level activity page, passing the company id and the monitoring id
        ' as label text. The activity and page ids are not carried back.
        Response.Redirect("VerPEyRRPorActividadClave.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub


End Class
