Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Partial Public Class ListarRequerimientosBcp
    Inherits BasePage
    ''' <summary>
    ''' Company id used by every search, paging call and redirect on this page. As a plain field it
    ''' is lost after each request, so Page_Load rebuilds it from lblIdEmpresa every time.
    ''' </summary>
    Dim idEmpresa As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of every request, so business errors appear only on the request in
        ' which RowCommand caught them.
        ucErroresLN.Visible = False

        ' On the first visit the IdEmpresa request value fills the grid and the company name, and
        ' is copied into lblIdEmpresa, whose text is kept across postbacks by the label's view
        ' state.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosRequerimientos(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

        End If

        ' Runs on postbacks too, so the handlers that fire after Load see the same company id. If
        ' the page was opened without IdEmpresa, the label stays empty and the field stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        ' The company name is read from the first row of tblEmpresa in the dataset returned for
        ' this id.
        Dim serv As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa = serv.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmp.tblEmpresa(0).nombreEmpresa

    End Sub
    Private Sub LlenarDatosRequerimientos(ByVal idEmpresa As Integer)

        ' When the first table has rows, the grid is bound and shown. Otherwise the grid is hidden
        ' and the localized lblNoExiste text is shown instead.
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientos As DsRequerimientoBcp = servicio.ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa)

        If dsRequerimientos.Tables(0).Rows.Count > 0 Then

            gvListaRequerimientos.DataSource = dsRequerimientos
            gvListaRequerimientos.DataBind()
            gvListaRequerimientos.Visible = True
            lblNoRequerimiento.Visible = False

        Else 'No hay requerimientos
            gvListaRequerimientos.Visible = False

            lblNoRequerimiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))

            lblNoRequerimiento.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' The grid's data is not kept between postbacks, so each page change queries the service
    ''' again. If the last search was by description, that same filter is reused; otherwise the full
    ''' list is used. For example, after a code search for 12, moving to page 2 shows the unfiltered
    ''' list.
    ''' </summary>
    Protected Sub gvListaRequerimientos_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRequerimientos.PageIndexChanging
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientos As DsRequerimientoBcp
        If ViewState("DescripcionBusqueda") IsNot Nothing Then
            dsRequerimientos = servicio.BuscarRequerimientoPorDescripcion(CStr(ViewState("DescripcionBusqueda")), idEmpresa)
        Else
            dsRequerimientos = servicio.ConsultarRequerimientosAVerificarPorEmpresa(idEmpresa)
        End If

        ' PageIndex is set before DataBind so the binding renders the requested page.
        gvListaRequerimientos.PageIndex = e.NewPageIndex()
        gvListaRequerimientos.DataSource = dsRequerimientos
        gvListaRequerimientos.DataBind()
    End Sub

    ''' <summary>
    ''' CommandArgument carries the requirement id. EDITAR opens the edit page and EDITAR PESO opens
    ''' the weight-assignment page, and both pass the current company id.
    ''' </summary>
    Protected Sub gvListaRequerimientos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRequerimientos.RowCommand
        Try
            If e.CommandName = "EDITAR" Then
                Dim indice As Integer = e.CommandArgument
                Response.Redirect("EditarRequerimientoBcp.aspx?IdRequerimientoBcp=" & indice & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "EDITAR PESO" Then
                Dim indice As Integer = e.CommandArgument
                Response.Redirect("AsignarPesosDeCategoriasARequerimiento.aspx?IdRequerimientoBcp=" & indice & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught here; it is shown in the error control that
            ' Page_Load hides again on the next request.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim servicio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' The stored description is cleared first, so after a code search, or with no criterion
        ' selected, paging falls back to the unfiltered list.
        ViewState("DescripcionBusqueda") = Nothing
        If rblCriterio.SelectedValue = "codigo" Then
            Dim cod As Integer
            ' A search by code runs only when the text parses as an Integer. For example, "12"
            ' looks up id 12 within the company, while "12a" shows lblValCodigoNoValido and hides
            ' both the grid and the no-results label.
            If Integer.TryParse(txtCriterio.Text, cod) Then
                cod = CType(txtCriterio.Text, Integer)
                Dim dsRequerimientosDatos As DsRequerimientoBcp = servicio.BuscarRequerimientoPorIdentificadorAndPorEmpresa(cod, idEmpresa)

                ' Every branch sets the grid, the no-results label and the invalid-code label, so
                ' no message from a previous search stays visible.
                If dsRequerimientosDatos.Tables(0).Rows.Count <= 0 Then

                    gvListaRequerimientos.Visible = False
                    lblNoRequerimiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoRequerimiento.Visible = True
                    lblCodigoNoValido.Visible = False

                Else
                    gvListaRequerimientos.DataSource = dsRequerimientosDatos
                    gvListaRequerimientos.DataBind()
                    gvListaRequerimientos.Visible = True
                    lblNoRequerimiento.Visible = False
                    lblCodigoNoValido.Visible = False

                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaRequerimientos.Visible = False
                lblNoRequerimiento.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim descripcion As String = txtCriterio.Text
            ' The description is stored before querying, even if it matches nothing, so the paging
            ' handler repeats the same filter.
            ViewState("DescripcionBusqueda") = descripcion
            Dim dsRequerimientoDatos As DsRequerimientoBcp = servicio.BuscarRequerimientoPorDescripcion(descripcion, idEmpresa)

            If dsRequerimientoDatos.Tables(0).Rows.Count <= 0 Then

                gvListaRequerimientos.Visible = False
                lblCodigoNoValido.Visible = False

                lblNoRequerimiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoRequerimiento.Visible = True
                lblCodigoNoValido.Visible = False

            Else
                gvListaRequerimientos.DataSource = dsRequerimientoDatos
                gvListaRequerimientos.DataBind()
                gvListaRequerimientos.Visible = True
                lblNoRequerimiento.Visible = False
                lblCodigoNoValido.Visible = False

            End If
        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        ' Passing only the company id, with no requirement id, opens the edit page for a new
        ' requirement.
        Response.Redirect("EditarRequerimientoBcp.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Response.Redirect("../Reportes/BCP/ReporteRequerimientosAVerificar.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' This is the only redirect that does not pass the company id; it names the
        ' RequerimientoBcp table instead.
        Response.Redirect("../Configuracion/CargarDatos.aspx?Tabla=RequerimientoBcp")
    End Sub

    Protected Sub btnEditarPesos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditarPesos.Click
        Response.Redirect("EditarPesosDecategoriaPorRequerimiento.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
