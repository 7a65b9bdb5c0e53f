Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


Partial Public Class ListarActivosImpactados
    Inherits BasePage
    ''' <summary>
    ''' Lists a company's impacted assets in a paged grid, with search by code or name, and routes
    ''' edit, delete, add, back and report actions to other pages. The page keeps its context
    ''' (company, study and threat-study ids) in query strings on first load and in label text on
    ''' postbacks, and carries these ids in every outgoing redirect. Session profile 6 or 3 disables
    ''' some actions. The field holds the threat-study id and is rebuilt on each request, because
    ''' page instances do not survive between requests.
    ''' </summary>
    Private idEstudioAmenaza As Integer

    Protected Sub Page_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles Me.Load

        ' Hidden on every request, so business errors show only on the request that raised them.
        ucErroresLN.Visible = False
        If Not (IsPostBack) Then

            ' With a threat-study context, the upload and report buttons are hidden, but only on
            ' first load; later requests keep that state through view state.
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            ' The labels keep the query values as encoded text across postbacks; handlers read
            ' them instead of the query string.
            lblIdEstudioAmenaza.Text = Server.HtmlEncode(Request("IdEstudioAmenaza"))

            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosActivos(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            Me.Permisos()
        End If

        ' On postbacks the field is refilled from the label, so redirects can still include the
        ' threat-study id.
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If

    End Sub

    ''' <summary>
    ''' Profiles other than 6 and 3 leave both buttons as the markup defines them; profile 3 may add
    ''' assets only when a study id is present.
    ''' </summary>
    Private Sub Permisos()

        Dim datosSesion As Sesion = Me.Session(WebCambios.DATOS_SESION)

        Select Case datosSesion.IdPerfil
            Case 6
                Me.btnAgregarActivo.Enabled = False
                Me.btnCargarDatos.Visible = False
            Case 3
                Me.btnAgregarActivo.Enabled = (Me.lblIdEstudio.Text <> "")
                Me.btnCargarDatos.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' An empty result hides the grid and shows the localized "not found" text instead.
    ''' </summary>
    Private Sub LlenarDatosActivos(ByVal idEmpresa As Integer)

        Dim activoImp As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsActivoImp As DsActivoImpactado = activoImp.ConsultarActivos(idEmpresa)
        If (dsActivoImp.Tables(0).Rows.Count <= 0) Then
            Me.gvListaActivo.Visible = False
            Me.lblNoActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoActivo.Visible = True
        Else
            Me.gvListaActivo.DataSource = dsActivoImp
            Me.gvListaActivo.DataBind()
            Me.gvListaActivo.Visible = True
            Me.lblNoActivo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' With search text present, paging reruns the search after setting the new index, so the next
    ''' page comes from the filtered results rather than the full list.
    ''' </summary>
    Protected Sub gvListaActivo_PageIndexChanging(ByVal sender As Object, _
                                                  ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) _
                                                  Handles gvListaActivo.PageIndexChanging

        If Me.txtCriterio.Text <> "" Then
            gvListaActivo.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, System.EventArgs.Empty)
            Return
        End If

        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim activoImp As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsActivoImp As DsActivoImpactado = activoImp.ConsultarActivos(idEmpresa)
        Dim tblRowActImp As DsActivoImpactado.TblActivoImpactadoRow

        ' Fills the display column with the local currency symbol followed by the value at two
        ' decimals; for example, 1234.5 becomes the symbol plus "1,234.50" under an en-US culture.
        For Each tblRowActImp In dsActivoImp.TblActivoImpactado
            tblRowActImp.valorActivoS = String.Format(GetGlobalResourceObject("Idioma", "lblSimboloMonedaLocal")) & FormatNumber(tblRowActImp.valorActivo, 2)
        Next

        ' The index is set before binding, so DataBind renders the requested page.
        gvListaActivo.PageIndex = e.NewPageIndex
        Me.gvListaActivo.DataSource = dsActivoImp
        Me.gvListaActivo.DataBind()

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configEmp.CargarEmpresa(IdEmpresa)

        ' Reads the first row only, so the service is expected to return the requested company.
        lblNombreEmpresa.Text = (dsEmpresa.tblEmpresa(0).nombreEmpresa)

    End Sub

    Protected Sub gvListaActivo_RowCommand(ByVal sender As Object, _
                                          ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) _
                                          Handles gvListaActivo.RowCommand
        Dim idActivo As Integer
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim activoImp As IConfiguracionElementoSGR

        Try

            ' CommandArgument is converted implicitly to Integer, so the grid must pass the asset
            ' id as the argument.
            If (e.CommandName = "EDITAR") Then

                idActivo = e.CommandArgument

                ' Response.Redirect ends the response, so the redirect below runs only when there
                ' is no threat-study context; an empty label or "0" counts as no context.
                If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
                    Response.Redirect("EditarActivo.aspx?IdActivo=" & idActivo & "&IdEmpresa=" & idEmpresa & _
                                      "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Me.lblIdEstudio.Text)
                End If

                Response.Redirect("EditarActivo.aspx?IdActivo=" & idActivo & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)

            ElseIf (e.CommandName = "ELIMINAR") Then

                idActivo = e.CommandArgument
                activoImp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
                ' After deleting, the page redirects to itself so the list reloads from the
                ' service with the same context.
                activoImp.EliminarActivo(idActivo)

                If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
                    Response.Redirect("ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Me.lblIdEstudio.Text)
                End If

                Response.Redirect("ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)

            End If

        Catch le As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(le)
        End Try

    End Sub

    Protected Sub btnAgregarActivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarActivo.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' The same context rule as in the row commands: an id of "0" or an empty label sends the
        ' user to the plain add URL.
        If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("EditarActivo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Me.lblIdEstudio.Text)
        End If

        Response.Redirect("EditarActivo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")

        ' With a threat-study context, Back returns to the threat documentation page; otherwise it
        ' returns to the elements page.
        If Me.lblIdEstudioAmenaza.Text <> "" AndAlso Me.lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("../SistemaGestionRiesgos/DocumentarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Me.lblIdEstudio.Text)
        End If

        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim servicioRepositorio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim idEmpresa As Integer = Request("IdEmpresa")
        Dim dsListarActivos As DsActivoImpactado

        ' If neither "codigo" nor "nombre" is selected, nothing is queried and the grid keeps its
        ' current state.
        If Me.rblCriterio.SelectedValue = "codigo" Then
            Dim codigoActivo As Integer

            ' Non-numeric input such as "A12" fails the parse and shows the invalid-code message
            ' instead of querying.
            If (Integer.TryParse(Me.txtCriterio.Text, codigoActivo)) Then

                codigoActivo = Me.txtCriterio.Text
                dsListarActivos = servicioRepositorio.BuscarActivoPorIdentificador(codigoActivo, idEmpresa)
                If (dsListarActivos.Tables(0).Rows.Count <= 0) Then
                    Me.gvListaActivo.Visible = False
                    Me.lblNoActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    Me.lblNoActivo.Visible = True
                    Me.lblCodigoNoValido.Visible = False
                Else
                    Me.gvListaActivo.DataSource = dsListarActivos
                    Me.gvListaActivo.DataBind()
                    Me.gvListaActivo.Visible = True
                    Me.lblNoActivo.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If
            Else
                Me.lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaActivo.Visible = False
                Me.lblNoActivo.Visible = False
            End If

        ElseIf Me.rblCriterio.SelectedValue = "nombre" Then

            Dim nombreActivo As String = Me.txtCriterio.Text
            ' The name search passes the raw text, including an empty string, to the service.
            dsListarActivos = servicioRepositorio.BuscarActivoPorDescripcion(idEmpresa, nombreActivo)
            If (dsListarActivos.Tables(0).Rows.Count <= 0) Then
                Me.gvListaActivo.Visible = False
                Me.lblCodigoNoValido.Visible = False
                Me.lblNoActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoActivo.Visible = True
                Me.lblCodigoNoValido.Visible = False
            Else
                Me.gvListaActivo.DataSource = dsListarActivos
                Me.gvListaActivo.DataBind()
                Me.gvListaActivo.Visible = True
                Me.lblNoActivo.Visible = False
                Me.lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' Only the table name is passed; no company or study id goes to the upload page.
        Response.Redirect("CargarDatos.aspx?Tabla=ActivoImpactado")
    End Sub

    Protected Sub gvListaActivo_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaActivo.RowDataBound
        ' Header and footer rows are skipped; only data rows carry the delete link.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lnk As LinkButton = e.Row.FindControl("lnkEliminar")
            Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Dim idPerfil As Integer = datosSesion.IdPerfil

            ' Profile 3 gets a disabled delete link, and its client-side click script is cleared
            ' so that no script runs on it.
            If idPerfil = 3 Then
                lnk.Enabled = False
                lnk.OnClientClick = ""
            End If
        End If
    End Sub

    Private Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' The company id is taken from the current query string rather than from the label.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteActivoImpactado.aspx?IdEmpresa=" & Request("IdEmpresa") & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

End Class
