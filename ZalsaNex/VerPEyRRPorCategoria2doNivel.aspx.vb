Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Drawing
Imports System.web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes

Partial Public Class VerPEyRRPorCategoria2doNivel
    Inherits BasePage

    ''' <summary>
    ''' Instance fields hold the query-string ids for one request only; Page_Load refills them from
    ''' the hidden labels on every request, so event handlers can read them after a postback.
    ''' </summary>
    Dim idEmpresa, idMonitoreoBcp, idCategoriaBcp, idPagina As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Query-string values are read only on the first request; they then live in hidden labels
        ' that persist across postbacks.
        If Not IsPostBack Then
            'IdEmpresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The request value is converted implicitly to Integer, so a non-numeric IdEmpresa
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa
                Me.CargarNombreEmpresa(idEmpresa)
                ' This must run before the Pagina branch below, because it fills
                ' lblIdMonitoreoBcp, which both grid queries and the chart read.
                ConsultarMonitoreoPorIdEmpresa(idEmpresa)
            End If

            'Categoria
            If Not IsNothing(Request("IdCategoriaBcp")) Then
                ' The category must be read before the Pagina branch, which passes idCategoriaBcp
                ' to the grid queries.
                idCategoriaBcp = Request("IdCategoriaBcp")
                Me.lblIdCategoriaBcp.Text = idCategoriaBcp
            End If

            'Pagina del reporte
            If Not IsNothing(Request("Pagina")) Then
                idPagina = Request("Pagina")
                Me.lblIdPagina.Text = idPagina

                ' Only 1 selects the activity view; any other Pagina value, such as 2 or 7, falls
                ' through to the area view.
                If idPagina = 1 Then
                    lblRutaActividad.Visible = True
                    lblTituloActividad.Visible = True
                    Me.consultarActividadesPorCategoria(idCategoriaBcp, lblIdMonitoreoBcp.Text)
                Else
                    lblRutaArea.Visible = True
                    lblTituloArea.Visible = True
                    Me.consultarAreasPorCategoria(idCategoriaBcp, lblIdMonitoreoBcp.Text)
                End If
            End If

        End If

        'Estos datos se cargan en todos los postbacks debido a que si es necesario hacer llamadas utiles con postback (botones, descargas) se tiene estos datos
        'Recuperamos los datos perdidos en el postback a partir de las etiquetas ocultas
        'Empresa
        If (lblIdEmpresa.Text <> "") Then
            ' This block also runs on the first request. It is the only place idMonitoreoBcp is
            ' assigned, and after postbacks it restores all four fields for the buttons and row
            ' commands.
            idEmpresa = lblIdEmpresa.Text
        End If


        'Monitoreo
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        'Categoria
        If lblIdCategoriaBcp.Text <> "" Then
            idCategoriaBcp = lblIdCategoriaBcp.Text
        End If

        'Pagina del reporte
        If lblIdPagina.Text <> "" Then
            idPagina = lblIdPagina.Text
        End If

    End Sub
    ''' <summary>
    ''' Shows the company name from the first row of the returned table, so it expects the service
    ''' to return at least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim ds As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        ' Asks the monitoring service for the company's current monitoring.
        Dim dsMonitoreoBcp As DsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' With no rows, the label keeps its previous text, which is empty on the first request,
        ' and later numeric conversions of it would fail.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp.Item(0).idMonitoreoBcp
        End If

        ' The label text is returned, so callers see an empty string when no monitoring exists.
        Return lblIdMonitoreoBcp.Text
    End Function
    ''' <summary>
    ''' Binds the activity grid for the category, then refreshes the chart so both show the same
    ''' category and monitoring.
    ''' </summary>
    Protected Sub consultarActividadesPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreo As Integer)
        'Este metodo es el que se encuentra dando los valores del dataset a Visual studio.
        Dim servicioMonitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp
        ' The monitoring id comes from lblIdMonitoreoBcp, the value set by
        ' ConsultarMonitoreoPorIdEmpresa or restored after a postback.
        dsCategoriaMonitoreoBcp = servicioMonitoreo.ConsultarProteccionExtenteDeActividadesPorCategoriaEnMonitoreoActual(idCategoriaBcp, lblIdMonitoreoBcp.Text)
        Me.gvProtExistenteActividad.DataSource = dsCategoriaMonitoreoBcp

        Me.gvProtExistenteActividad.DataBind()
        Me.gvProtExistenteActividad.Visible = True

        Me.generarGrafica()
    End Sub

    ''' <summary>
    ''' Area counterpart of consultarActividadesPorCategoria, binding gvProtExistenteArea with the
    ''' same category and monitoring ids.
    ''' </summary>
    Protected Sub consultarAreasPorCategoria(ByVal idCategoriaBcp As Integer, ByVal idMonitoreo As Integer)
        'Este metodo es el que se encuentra dando los valores del dataset a Visual studio.
        Dim servicioMonitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsCategoriaMonitoreoBcp As DsCategoriaMonitoreoBcp
        dsCategoriaMonitoreoBcp = servicioMonitoreo.ConsultarProteccionExtenteDeAreasPorCategoriaEnMonitoreoActual(idCategoriaBcp, lblIdMonitoreoBcp.Text)
        Me.gvProtExistenteArea.DataSource = dsCategoriaMonitoreoBcp

        Me.gvProtExistenteArea.DataBind()
        Me.gvProtExistenteArea.Visible = True

        Me.generarGrafica()
    End Sub

    ''' <summary>
    ''' Passes the ids to the chart report through the hidden labels. CInt on an empty label throws,
    ''' so all three labels must already hold numbers when this runs.
    ''' </summary>
    Protected Sub generarGrafica()
        Dim reporte As ReporteGraficaPEPorCategoria2doNivel = rvReporteGraficaPEPorCategoria2doNivel.Report
        reporte.IdCategoriaBcp = CInt(lblIdCategoriaBcp.Text)
        reporte.IdMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        ' The report receives the page number, so the chart can tell the activity view (1) from
        ' the area view.
        reporte.IdPagina = CInt(lblIdPagina.Text)
        rvReporteGraficaPEPorCategoria2doNivel.Visible = True
    End Sub

    ''' <summary>
    ''' Colours cells 3 and 5 of each data row from the text of a hidden lblColor control in the
    ''' row. Header, footer and other non-data rows are skipped.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvProtExistenteActividad.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label)

            ' Example: a row whose lblColor reads "naranja" gets an orange background with white
            ' text in both cells. Text outside the four listed values leaves the row's default
            ' colours.
            Select Case lblColor.Text
                Case "rojo"
                    e.Row.Cells(3).BackColor = Color.Red
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.White
                Case "amarillo"
                    e.Row.Cells(3).BackColor = Color.Yellow
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(3).BackColor = Color.Orange
                    e.Row.Cells(3).ForeColor = Color.White
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.White
                Case "verde"
                    e.Row.Cells(3).BackColor = Color.LightGreen
                    e.Row.Cells(3).ForeColor = Color.Black
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
                Case Else

            End Select

        End If
    End Sub

    ''' <summary>
    ''' The VER command carries the activity's id in CommandArgument. The command loads the
    ''' requirements linked to that activity, category and current monitoring.
    ''' </summary>
    Protected Sub gvProtExistenteActividad_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvProtExistenteActividad.RowCommand
        Try
            If e.CommandName = "VER" Then
                Dim idActividadMonitoreo As Integer = CType(e.CommandArgument, Integer)
                Dim servicioMonitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
                Dim dsRequerimientoBcp As DsRequerimientoBcp
                ' idCategoriaBcp here is the value Page_Load restored from its hidden label on
                ' this postback.
                dsRequerimientoBcp = servicioMonitoreo.ConsultarRequerimientosAsociadosActividadAndCategoriaEnMonitoreoActual(idActividadMonitoreo, idCategoriaBcp, lblIdMonitoreoBcp.Text)

                If dsRequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    Me.gvRequerimiento.DataSource = dsRequerimientoBcp
                    Me.gvRequerimiento.DataBind()
                    Me.gvRequerimiento.Visible = True

                    ' Rebinding the activity grid also regenerates the chart, so both stay visible
                    ' next to the requirements.
                    Me.consultarActividadesPorCategoria(idCategoriaBcp, lblIdMonitoreoBcp.Text)
                Else
                    ' When there are no requirements, only the requirements grid is hidden and the
                    ' activity grid is not rebound.
                    Me.gvRequerimiento.Visible = False
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the activity row command, but keyed by area id and rebinding the area grid and
    ''' chart.
    ''' </summary>
    Protected Sub gvProtExistenteArea_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvProtExistenteArea.RowCommand
        Try
            If e.CommandName = "VER" Then
                Dim idArea As Integer = CType(e.CommandArgument, Integer)
                Dim servicioMonitoreo As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
                Dim dsRequerimientoBcp As DsRequerimientoBcp
                dsRequerimientoBcp = servicioMonitoreo.ConsultarRequerimientosAsociadosAreaAndCategoriaEnMonitoreoActual(idArea, idCategoriaBcp, lblIdMonitoreoBcp.Text)

                If dsRequerimientoBcp.TblRequerimientoBcp.Count > 0 Then
                    Me.gvRequerimiento.DataSource = dsRequerimientoBcp
                    Me.gvRequerimiento.DataBind()
                    Me.gvRequerimiento.Visible = True
                    Me.consultarAreasPorCategoria(idCategoriaBcp, lblIdMonitoreoBcp.Text)
                Else
                    Me.gvRequerimiento.Visible = False
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa is available here because Page_Load restored it from lblIdEmpresa before this
        ' click handler ran.
        Response.Redirect("VerPEyRRPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdmonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The report page follows the view: 1 opens the activity report and 2 the area report. Any
        ' other page value leaves the click without a redirect.
        If idPagina = 1 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorCategoriaAndActividad.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdCategoriaBcp=" & idCategoriaBcp)
        ElseIf idPagina = 2 Then
            Response.Redirect("../Reportes/BCP/ReportePEPorCategoriaAndArea.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text & "&IdCategoriaBcp=" & idCategoriaBcp)
        End If
    End Sub

End Class
