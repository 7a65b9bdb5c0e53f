Imports Com.Alvozo.Comunes.Web
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ListarTiposDeArea
    Inherits BasePage

    ''' <summary>
    ''' Company id used by every query and redirect. It is set again on each request from
    ''' lblIdEmpresa, so event handlers that run after Load see it; it stays 0 if the label is
    ''' empty.
    ''' </summary>
    Private idEmpresa As Integer

    ''' <summary>
    ''' On the first request with an IdEmpresa query value, the grid and company name are loaded and
    ''' the id is stored in lblIdEmpresa. The label's text survives postbacks, so later requests
    ''' take the id from there.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack AndAlso Not IsNothing(Request("IdEmpresa")) Then
            LlenarDatosTiposDeArea(Request("IdEmpresa"))
            CargarNombreEmpresa(Request("IdEmpresa"))
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If
        ' This runs on every request, postbacks included. For example, ?IdEmpresa=7 stores "7" in
        ' the label, and each later button or grid event works with idEmpresa 7.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Reads the name from the first row of tblEmpresa, so the lookup must return at least one row
    ''' for this id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configEmpBl As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DSempresa As DsEmpresa = configEmpBl.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = DSempresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The initial listing. A result with no rows hides the grid and shows the localized
    ''' "lblNoExiste" message in its place.
    ''' </summary>
    Private Sub LlenarDatosTiposDeArea(ByVal idEmpresa As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsTipoDeArea As DsTipoArea = planContinuidadNegocio.ConsultarTiposDeAreaPorEmpresa(idEmpresa)
        If dsTipoDeArea.Tables(0).Rows.Count <= 0 Then
            gvListaTipoArea.Visible = False
            lblNoTipoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoTipoArea.Visible = True
        Else
            gvListaTipoArea.DataSource = dsTipoDeArea
            gvListaTipoArea.DataBind()
            gvListaTipoArea.Visible = True
            lblNoTipoArea.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' For both commands, CommandArgument carries the id of the clicked row, converted implicitly
    ''' to Integer. The company id is passed along so the target page stays scoped to the same
    ''' company.
    ''' </summary>
    Protected Sub gvListaTipoArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaTipoArea.RowCommand
        Try
            If e.CommandName = "EDITAR" Then
                Dim idtipoArea As Integer = e.CommandArgument
                Response.Redirect("EditarTipoDeArea.aspx?IdTipoArea=" & idtipoArea & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "VERRELACION" Then
                Dim IdTipoArea As Integer = e.CommandArgument
                Response.Redirect("ListarRelacionesTipoAreaArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoArea=" & IdTipoArea)
            End If
        Catch exLN As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        End Try
    End Sub

    ''' <summary>
    ''' The grid does not keep its data between requests, so the page change re-queries and rebinds.
    ''' A stored description repeats that search. Otherwise the full company list is loaded,
    ''' including after a code search.
    ''' </summary>
    Protected Sub gvListaTipoArea_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaTipoArea.PageIndexChanging
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsTipoDeArea As DsTipoArea
        If ViewState("DescripcionBusqueda") IsNot Nothing Then
            dsTipoDeArea = planContinuidadNegocio.BuscarTipoAreaPorDescripcion(CStr(ViewState("DescripcionBusqueda")), idEmpresa)
        Else
            dsTipoDeArea = planContinuidadNegocio.ConsultarTiposDeAreaPorEmpresa(idEmpresa)
        End If
        ' The new index is set before DataBind so the bind renders the requested page.
        gvListaTipoArea.PageIndex = e.NewPageIndex
        gvListaTipoArea.DataSource = dsTipoDeArea
        gvListaTipoArea.DataBind()
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' Clears any earlier description so later paging does not reuse it after a code search or
        ' another criterion.
        ViewState("DescripcionBusqueda") = Nothing
        If rblCriterio.SelectedValue = "codigo" Then
            Dim identificador As Integer
            ' Text that is not an integer, such as "abc", runs no query. It shows the invalid-code
            ' label and hides both the grid and the no-results label.
            If Integer.TryParse(txtCriterio.Text, identificador) Then
                identificador = CInt(txtCriterio.Text)
                Dim dsTipoDeArea As DsTipoArea = planContinuidadNegocio.BuscarTipoAreaPorIdentificador(identificador, idEmpresa)
                If dsTipoDeArea.Tables(0).Rows.Count <= 0 Then
                    gvListaTipoArea.Visible = False
                    lblNoTipoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoTipoArea.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaTipoArea.DataSource = dsTipoDeArea
                    gvListaTipoArea.DataBind()
                    gvListaTipoArea.Visible = True
                    lblNoTipoArea.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaTipoArea.Visible = False
                lblNoTipoArea.Visible = False
            End If
        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim Descripcion As String = txtCriterio.Text
            ' Stored before querying so that later page changes repeat this same description
            ' search.
            ViewState("DescripcionBusqueda") = Descripcion
            Dim dsTipoArea As DsTipoArea = planContinuidadNegocio.BuscarTipoAreaPorDescripcion(Descripcion, idEmpresa)
            ' Each outcome sets the visibility of all three result controls, so messages from a
            ' previous search do not stay on screen.
            If dsTipoArea.Tables(0).Rows.Count <= 0 Then
                gvListaTipoArea.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoTipoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoTipoArea.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaTipoArea.DataSource = dsTipoArea
                gvListaTipoArea.DataBind()
                gvListaTipoArea.Visible = True
                lblNoTipoArea.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' Without IdTipoArea the edit page receives only the company id, unlike the EDITAR
        ' command, which also passes the row's id.
        Response.Redirect("EditarTipoDeArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As System.EventArgs) Handles btnReporte.Click
        ' Both report redirects pass only the company id, using a path relative to this page's
        ' folder.
        Response.Redirect("../Reportes/BCP/ReporteTiposDeArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnReporteRelacion_Click(sender As Object, e As System.EventArgs) Handles btnReporteRelacion.Click
        Response.Redirect("../Reportes/BCP/ReporteRelacionTipoAreaArea.aspx?IdEmpresa=" & idEmpresa)
    End Sub
End Class
