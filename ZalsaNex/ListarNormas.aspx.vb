Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Public Class ListarNormas
    Inherits BasePage

    ''' <summary>
    ''' Like idPlanAuditoria and opcion, this field is not kept between requests on its own;
    ''' Page_Load refills it from a hidden label on every request.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private opcion As Integer

    ''' <summary>
    ''' On the first request, query-string values are copied into the fields and mirrored into
    ''' labels, whose view state carries them to postbacks. The Opcion block must run before the
    ''' IdEmpresa block, because LlenarDatosNormas reads the opcion field. Assigning Request values
    ''' to Integer fields throws if the text is not numeric.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("Opcion")) Then
                opcion = Request("Opcion")
                lblOpcion.Text = opcion
                ' Opcion 1 selects the SGR path text, 2 selects RERO, and any other number, for
                ' example 3 or 0, falls through to BCP.
                If opcion = 1 Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarNormasSGR").ToString)
                ElseIf opcion = 2 Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarNormasRERO").ToString)
                Else
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblListarNormasBCP").ToString)
                End If
            End If
            ' Without IdEmpresa, neither the company name nor the grid is loaded, and the page
            ' keeps whatever the markup shows.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                LlenarDatosNormas(idEmpresa)
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                lblIdPlanAuditoria.Text = idPlanAuditoria
            End If
        End If
        ' This runs on every request, including postbacks, so the click, paging and row-command
        ' handlers, which fire after Load, see the values saved on the first request. An empty
        ' label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If lblOpcion.Text <> "" Then
            opcion = lblOpcion.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads the name from the first row of tblEmpresa, so an empty result fails here instead of
    ''' showing a message.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Lists every norm for the company filtered by the current opcion. An empty result hides the
    ''' grid and shows the not-found text instead.
    ''' </summary>
    Private Sub LlenarDatosNormas(ByVal idEmpresa As Integer)
        Dim servicio As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsNorma As DsNorma = servicio.ConsultarNormasPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
        If dsNorma.Tables(0).Rows.Count > 0 Then
            gvNormas.DataSource = dsNorma
            gvNormas.DataBind()
            gvNormas.Visible = True
            lblNoNorma.Visible = False
        Else
            gvNormas.Visible = False
            lblNoNorma.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString)
            lblNoNorma.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Only the EDITAR command acts: its CommandArgument is converted to the norm id and sent to
    ''' the edit page together with the company and option, so the edit page can return to the same
    ''' list.
    ''' </summary>
    Protected Sub gvNormas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvNormas.RowCommand
        Dim idNorma As Integer
        Try
            If e.CommandName = "EDITAR" Then
                idNorma = e.CommandArgument
                Response.Redirect("EditarNorma.aspx?IdNorma=" & idNorma & "&IdEmpresa=" & idEmpresa & "&Opcion=" & opcion)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the last search saved in ViewState so that paging keeps the filter. For example,
    ''' after searching code 15, moving to page 2 queries code 15 again. With no saved criterion,
    ''' the full list for the company is reloaded.
    ''' </summary>
    Protected Sub gvNormas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvNormas.PageIndexChanging
        Dim servicio As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsNorma As DsNorma
        If CStr(ViewState("BusquedaCriterio")) = "codigo" Then
            dsNorma = servicio.BuscarNormaPorIdentificadorAndTipoAuditoria(idEmpresa, CInt(ViewState("BusquedaValor")), opcion)
        ElseIf CStr(ViewState("BusquedaCriterio")) = "nombre" Then
            dsNorma = servicio.BuscarNormaPorDescripcionAndTipoAuditoria(idEmpresa, CStr(ViewState("BusquedaValor")), opcion)
        Else
            dsNorma = servicio.ConsultarNormasPorEmpresaAndTipoAuditoria(idEmpresa, opcion)
        End If
        gvNormas.PageIndex = e.NewPageIndex
        gvNormas.DataSource = dsNorma
        gvNormas.DataBind()
    End Sub

    ''' <summary>
    ''' Runs only for the "codigo" and "nombre" criteria; with neither selected, nothing on the page
    ''' changes.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim servicio As IPlaneacionAuditoria
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsNorma As DsNorma
        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigo As Integer
            ' Non-numeric text shows the invalid-code message and hides the grid without touching
            ' the saved search, so later paging still repeats the previous criterion.
            If Integer.TryParse(txtCriterio.Text, codigo) Then
                codigo = txtCriterio.Text
                dsNorma = servicio.BuscarNormaPorIdentificadorAndTipoAuditoria(idEmpresa, codigo, opcion)
                ' The criterion and value are stored before the result check, so a search that
                ' finds nothing still becomes the one paging repeats.
                ViewState("BusquedaCriterio") = "codigo"
                ViewState("BusquedaValor") = codigo
                If dsNorma.Tables(0).Rows.Count > 0 Then
                    gvNormas.DataSource = dsNorma
                    gvNormas.DataBind()
                    gvNormas.Visible = True
                    lblNoNorma.Visible = False
                    lblCodigoNoValido.Visible = False
                Else
                    gvNormas.Visible = False
                    lblNoNorma.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString)
                    lblNoNorma.Visible = True
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido").ToString)
                lblCodigoNoValido.Visible = True
                gvNormas.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim cadena As String
            cadena = txtCriterio.Text
            ' The name text is passed exactly as typed, including an empty string, and is saved
            ' for paging like the code.
            dsNorma = servicio.BuscarNormaPorDescripcionAndTipoAuditoria(idEmpresa, cadena, opcion)
            ViewState("BusquedaCriterio") = "nombre"
            ViewState("BusquedaValor") = cadena
            If dsNorma.Tables(0).Rows.Count > 0 Then
                gvNormas.DataSource = dsNorma
                gvNormas.DataBind()
                gvNormas.Visible = True
                lblNoNorma.Visible = False
                lblCodigoNoValido.Visible = False
            Else
                gvNormas.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoNorma.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste").ToString)
                lblNoNorma.Visible = True
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Omits IdNorma, which is what separates this link from the EDITAR row command.
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarNorma.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & opcion)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' IdPlanAuditoria comes straight from the label text, so it is sent empty when the page
        ' was opened without it.
        Response.Redirect("ManteniemientoParaCumplimientoNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & lblIdPlanAuditoria.Text & "&Opcion=" & opcion)
    End Sub
End Class
