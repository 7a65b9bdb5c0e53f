Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ListarCargos
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request because a new page instance is built each time.
    ''' Page_Load reloads them from the matching labels, which keep their text across postbacks.
    ''' </summary>
    Private idPlanMejoramientoAmenaza, idAccionTratamiento, configuracionFuncionarios As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hides any business error left from an earlier postback; only the delete handler turns it
        ' back on.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' IdEstudio is HTML-encoded before display because the label's text is later appended
            ' to every redirect URL.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query string value is converted implicitly to Integer for both calls.
                LlenarDatosCargos(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            ' Each of the three context parameters hides the upload and report buttons, which are
            ' offered only when the page is opened straight from company administration.
            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = CInt(Request("IdPlanMejoramientoAmenaza"))
                lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            If Not IsNothing(Request("IdAccionTratamiento")) Then
                ' An empty IdAccionTratamiento becomes 0, so the label shows "0" rather than
                ' staying blank.
                idAccionTratamiento = IIf(Request("IdAccionTratamiento") = "", 0, Request("IdAccionTratamiento"))
                lblIdAcciontratamiento.Text = idAccionTratamiento
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                lblConfiguracionFuncionarios.Text = configuracionFuncionarios
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            ' Runs after the context checks, so profile rules can further restrict the buttons
            ' already set above.
            Permisos()
        End If
        ' These run on every request, postbacks included, so the event handlers see the context
        ' values from the labels.
        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        End If
        If Not lblIdAcciontratamiento.Text = "" Then
            idAccionTratamiento = lblIdAcciontratamiento.Text
        End If
        If Not lblConfiguracionFuncionarios.Text = "" Then
            configuracionFuncionarios = lblConfiguracionFuncionarios.Text
        End If

    End Sub

    Protected Sub Permisos()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        ' Only profiles 3 and 6 are restricted; every other profile keeps the buttons as the
        ' markup defines them. Profile 3 may add a cargo only when an IdEstudio was supplied.
        Select Case datosSesion.IdPerfil
            Case 6
                btnCargarDatos.Visible = False
                btnAgregarCargo.Enabled = False
            Case 3
                btnCargarDatos.Visible = False
                btnAgregarCargo.Enabled = Not lblIdEstudio.Text = ""
        End Select
    End Sub

    Private Sub LlenarDatosCargos(ByVal idEmpresa As Integer)
        Dim configuracionService As IConfiguracionEmpresa
        configuracionService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsCargo As DsCargo = configuracionService.ConsultarCargos(idEmpresa)

        ' An empty result hides the grid and shows the localized "does not exist" message in its
        ' place.
        If dsCargo.Tables(0).Rows.Count <= 0 Then
            gvListaCargo.Visible = False
            lblNoCargo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoCargo.Visible = True
        Else
            gvListaCargo.DataSource = dsCargo
            gvListaCargo.DataBind()
            gvListaCargo.Visible = True
            lblNoCargo.Visible = False
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionService.CargarEmpresa(IdEmpresa)
        ' Reads the first company row, so the IdEmpresa must match an existing company.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub gvListaCargo_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCargo.RowCommand
        Dim CodCargo As Integer
        ' The company id is read again from the query string, which is still present on postbacks
        ' to the same URL.
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim configuracionService As IConfiguracionEmpresa

        Dim DatosException As ExceptionLogicaNegocio

        Try
            If e.CommandName = "EDITAR" Then
                ' The grid's CommandArgument carries the cargo id of the clicked row.
                CodCargo = Convert.ToInt32(e.CommandArgument)

                ' The plan-improvement context takes precedence over the employee-configuration
                ' context. Because Response.Redirect ends the request, the final redirect below
                ' runs only when neither label is set. For example, with plan 5, action 7 and
                ' cargo 12, the URL becomes
                ' EditarCargo.aspx?IdCargo=12&IdEmpresa=…&IdPlanMejoramientoAmenaza=5&IdAccionTratamiento=7&IdEstudio=….
                If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
                    idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
                    Response.Redirect("EditarCargo.aspx?IdCargo=" & CodCargo & "&IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza _
                                      & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf Not lblConfiguracionFuncionarios.Text = "" Then
                    Response.Redirect("EditarCargo.aspx?IdCargo=" & CodCargo & "&IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text _
                                      & "&IdEstudio=" & lblIdEstudio.Text)
                End If

                Response.Redirect("EditarCargo.aspx?IdCargo=" & CodCargo & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

            ElseIf e.CommandName = "ELIMINAR" Then
                CodCargo = Convert.ToInt32(e.CommandArgument)

                configuracionService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                ' The cargo is deleted first. Redirecting back to this page then reloads the list
                ' with the same context, so a refresh does not resend the delete.
                configuracionService.EliminarCargo(CodCargo)

                If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
                    idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
                    Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza _
                                      & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf Not lblConfiguracionFuncionarios.Text = "" Then
                    Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
                End If

                Response.Redirect("ListarCargos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
            End If
        Catch ex As ExceptionLogicaNegocio
            DatosException = ex
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(DatosException)
        End Try
    End Sub

    Protected Sub gvListaCargo_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaCargo.PageIndexChanging
        Dim idEmpresa As Integer = Request("IdEmpresa")

        Dim configuracionService As IConfiguracionEmpresa
        configuracionService = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsCargo As DsCargo
        ' Only a name search is re-applied when paging; after a code search, changing the page
        ' shows the full list for the company.
        If rblCriterio.SelectedValue = "nombre" AndAlso txtCriterio.Text <> "" Then
            dsCargo = configuracionService.BuscarCargoPorNombre(txtCriterio.Text, idEmpresa)
        Else
            dsCargo = configuracionService.ConsultarCargos(idEmpresa)
        End If

        ' The page index must be set before DataBind so the grid renders the requested page of the
        ' re-fetched data.
        gvListaCargo.PageIndex = e.NewPageIndex
        gvListaCargo.DataSource = dsCargo
        gvListaCargo.DataBind()
    End Sub

    Protected Sub btnAgregarCargo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarCargo.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' The same precedence and context-forwarding rules as the EDITAR command apply, but no
        ' IdCargo is sent, so the edit page opens empty for a new cargo.
        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
            Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza _
                              & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
        ElseIf Not lblConfiguracionFuncionarios.Text = "" Then
            Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text _
                              & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        Response.Redirect("EditarCargo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' Returns to the screen that opened this page. In the employee-configuration case, the
        ' stored ConfiguracionFuncionarios value is sent back as IdAccionTratamiento. Without any
        ' context, the user goes to company administration.
        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
            Response.Redirect("..\SistemaGestionRiesgos\EditarAccionTratamiento.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza _
                              & "&IdAccionTratamiento=" & lblIdAcciontratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
        ElseIf Not lblConfiguracionFuncionarios.Text = "" Then
            Response.Redirect("..\SistemaGestionRiesgos\ConfiguracionFuncionariosAT.aspx?IdAccionTratamiento=" & lblConfiguracionFuncionarios.Text _
                              & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        Response.Redirect("AdministrarEmpresa.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim configuracionService As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim dsCargo As DsCargo

        ' Any criterion value other than "codigo" or "nombre" leaves the grid and labels
        ' unchanged.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim codigoConvertido As Integer

            ' A non-numeric code such as "12a" fails the parse and shows the invalid-code message
            ' instead of querying.
            If Integer.TryParse(txtCriterio.Text, codigoConvertido) Then

                codigoConvertido = txtCriterio.Text

                dsCargo = configuracionService.BuscarCargoPorIdentificador(codigoConvertido, idEmpresa)

                ' Both the empty-result and found branches hide the invalid-code label, so it is
                ' cleared after an earlier bad entry.
                If (dsCargo.Tables(0).Rows.Count <= 0) Then

                    gvListaCargo.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoCargo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoCargo.Visible = True
                Else
                    gvListaCargo.DataSource = dsCargo
                    gvListaCargo.DataBind()
                    gvListaCargo.Visible = True
                    lblNoCargo.Visible = False
                    lblCodigoNoValido.Visible = False
                End If

            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaCargo.Visible = False
                lblNoCargo.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim nombreBusqueda As String = txtCriterio.Text
            ' The name search runs even when the text box is empty, and whatever the service
            ' returns is shown.
            dsCargo = configuracionService.BuscarCargoPorNombre(nombreBusqueda, idEmpresa)

            If dsCargo.Tables(0).Rows.Count <= 0 Then
                gvListaCargo.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoCargo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoCargo.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaCargo.DataSource = dsCargo
                gvListaCargo.DataBind()
                gvListaCargo.Visible = True
                lblNoCargo.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' Only the company id is passed, so the report covers the whole company regardless of any
        ' search in the grid.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteCargos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' Opens the bulk-load page for the Cargo table; no company or context is forwarded.
        Response.Redirect("CargarDatos.aspx?Tabla=Cargo")
    End Sub

    Private Sub gvListaCargo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCargo.RowDataBound

        ' Header, footer and pager rows have no delete link, so only data rows are checked.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim btnEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
            Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)

            ' Profiles 3 and 6 cannot delete. Clearing OnClientClick removes the link's
            ' client-side click script, so the disabled link runs none of it. This matches the
            ' restrictions that Permisos applies to the buttons.
            Select Case datosSesion.IdPerfil
                Case 3, 6
                    btnEliminar.Enabled = False
                    btnEliminar.OnClientClick = ""
            End Select
        End If

    End Sub

End Class
