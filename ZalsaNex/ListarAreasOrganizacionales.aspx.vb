Imports Com.Alvozo.Web
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.Auditoria

Partial Public Class ListarAreasOrganizacionales
    Inherits BasePage

    Private idEstudio As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private idAccionTratamiento As Integer
    Private configuracionFuncionarios As Integer

    ''' <summary>
    ''' Runs on every request. On the first request it copies the query-string context into hidden
    ''' labels. On every request, postbacks included, it copies those labels back into the fields
    ''' and then applies the profile rules. Hiding ucErroresLN first means an error shown on an
    ''' earlier postback is not carried over.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            'incluir la validacion del estudio
            lblIdEstudio.Text = Request("IdEstudio")
            ' An IdEstudio in the query string marks the page as opened from a study. In that case
            ' the study type is loaded for btnVolver, and the load-data and report buttons are
            ' hidden.
            If lblIdEstudio.Text <> "" Then
                ' The query-string text is converted implicitly to Integer. The label above keeps
                ' the raw text, and that text is what later requests and redirects use.
                idEstudio = Request("IdEstudio")
                'se agrega esta linea para obtener el Tipo de Estudio por IdEstudio
                Me.ObtenerTipoEstudioPorIdEstudio(Request("IdEstudio"))
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            ' Without IdEmpresa the grid is never bound and the company name stays blank.
            ' CargarNombreEmpresa also expects the company to exist, because it reads row 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                LlenarDatosAreas(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            ' The plan context is read only on the first request. After that,
            ' lblIdPlanMejoramientoAmenaza is the only place it survives postbacks.
            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = Request("IdPlanMejoramientoAmenaza")
                lblIdPlanMejoramientoAmenaza.Text = CType(idPlanMejoramientoAmenaza, String)
            End If
            If Not IsNothing(Request("IdAccionTratamiento")) Then
                ' IIf evaluates both branches, and an empty parameter becomes 0. For example,
                ' "IdAccionTratamiento=" gives idAccionTratamiento = 0 and lblIdAccionTratamiento
                ' = "0", so later checks see a non-empty label. As with a study, the load-data and
                ' report buttons are hidden.
                idAccionTratamiento = IIf(Request("IdAccionTratamiento") = "", 0, Request("IdAccionTratamiento"))
                lblIdAccionTratamiento.Text = CType(idAccionTratamiento, String)
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If
            ' A ConfiguracionFuncionarios value marks the page as opened from the staff
            ' configuration screen. btnVolver later sends this value back as IdAccionTratamiento.
            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                lblConfiguracionFuncionarios.Text = CType(configuracionFuncionarios, String)
            End If

        End If
        ' Instance fields are rebuilt for each request, so this block restores them from the
        ' labels. Without it, idEstudio and the others would be 0 on every postback.
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        End If
        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = lblIdAccionTratamiento.Text
        End If
        If lblConfiguracionFuncionarios.Text <> "" Then
            configuracionFuncionarios = lblConfiguracionFuncionarios.Text
        End If
        ' Permisos runs after the query-string handling on every request, so its decisions
        ' override the button states set above.
        Me.Permisos()
    End Sub

    ''' <summary>
    ''' Applies profile rules read from the session object, which must already be set. Profile 6
    ''' always loses the load-data button and the add button. Profile 3 loses the load-data button
    ''' and can add areas only inside a study. Any other profile keeps the states from the markup
    ''' and Page_Load.
    ''' </summary>
    Protected Sub Permisos()
        Dim sesion As Sesion
        sesion = Session(WebCambios.DATOS_SESION)
        Select Case sesion.IdPerfil
            Case 6 'Facilitador
                btnCargarDatos.Visible = False
                btnAgregarAreaorganizacional.Enabled = False
            Case 3 'Administrador
                btnCargarDatos.Visible = False
                If lblIdEstudio.Text = "" Then
                    btnAgregarAreaorganizacional.Enabled = False
                Else
                    btnAgregarAreaorganizacional.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Binds all areas of the company to the grid. When the query returns zero rows, the grid is
    ''' hidden and the global "Idioma" resource lblNoExiste is shown instead.
    ''' </summary>
    Private Sub LlenarDatosAreas(ByVal idEmpresa As Integer)
        Dim srvConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim ds As DsAreaOrganizacional = srvConfiguracionEmpresa.ConsultarAreas(idEmpresa)

        If ds.Tables(0).Rows.Count <= 0 Then
            gvListaAreaOrganizacional.Visible = False
            lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoArea.Visible = True
        Else
            gvListaAreaOrganizacional.DataSource = ds
            gvListaAreaOrganizacional.DataBind()
            gvListaAreaOrganizacional.Visible = True
            lblNoArea.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the company name from the first row of the loaded company data. The company must
    ''' exist, or the row access fails.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim ds As DsEmpresa
        Dim srvConfiguracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        ds = srvConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Handles the grid's row commands. The CommandArgument carries the area id. IdEmpresa is read
    ''' again from the request rather than from a label. Every navigation branch below rebuilds the
    ''' caller context in the same priority order: the plan context wins, then the staff
    ''' configuration, then the study, and otherwise only the company is passed.
    ''' </summary>
    Protected Sub gvListaAreaOrganizacional_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAreaOrganizacional.RowCommand
        Dim IdArea As Integer
        Dim IdEmpresa As Integer = Request("IdEmpresa")

        Dim IdUsuario As Integer
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)
        IdUsuario = sesion.IdUsuario

        ' Only business-logic exceptions are caught here and shown in ucErroresLN.
        ' Response.Redirect ends the request, so nothing after a successful redirect runs.
        Try
            If e.CommandName = "EDITAR" Then
                IdArea = e.CommandArgument
                ' If both the plan context and the staff-configuration context are present, only
                ' the plan context is forwarded, because it is tested first.
                If lblIdPlanMejoramientoAmenaza.Text <> "" Then
                    idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
                    Response.Redirect("EditarArea.aspx?" & _
                                        "IdArea=" & IdArea & _
                                        "&IdEmpresa=" & IdEmpresa & _
                                        "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & _
                                        "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & _
                                        "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("EditarArea.aspx?" & _
                                     "IdArea=" & IdArea & _
                                     "&IdEmpresa=" & IdEmpresa & _
                                     "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & _
                                     "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblIdEstudio.Text <> "" Then
                    ' Uses the idEstudio field, which Page_Load restored from lblIdEstudio, so
                    ' this sends the same value as the label text.
                    Response.Redirect("EditarArea.aspx?" & _
                                    "IdArea=" & IdArea & _
                                    "&IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & idEstudio)
                Else
                    ' Reached only when lblIdEstudio is empty, so the target receives an IdEstudio
                    ' parameter with no value.
                    Response.Redirect("EditarArea.aspx?" & _
                                    "IdArea=" & IdArea & _
                                    "&IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & lblIdEstudio.Text)
                End If
            ElseIf e.CommandName = "VER_OFICINAS" Then
                ' VER_OFICINAS opens the office list for the chosen area and forwards the same
                ' context, so that page can return here with it.
                IdArea = e.CommandArgument
                If lblIdPlanMejoramientoAmenaza.Text <> "" Then
                    Response.Redirect("ListarOficinas.aspx?" & _
                                        "IdArea=" & IdArea & _
                                        "&IdEmpresa=" & IdEmpresa & _
                                        "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & _
                                        "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & _
                                        "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("ListarOficinas.aspx?" & _
                                     "IdArea=" & IdArea & _
                                     "&IdEmpresa=" & IdEmpresa & _
                                     "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & _
                                     "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblIdEstudio.Text <> "" Then
                    Response.Redirect("ListarOficinas.aspx?" & _
                                    "IdArea=" & IdArea & _
                                    "&IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & idEstudio)
                Else
                    Response.Redirect("ListarOficinas.aspx?" & _
                                    "IdArea=" & IdArea & _
                                    "&IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & lblIdEstudio.Text)
                End If
            ElseIf e.CommandName = "ELIMINAR" Then
                ' ELIMINAR deletes the area in the business layer and then redirects back to this
                ' page. The redirect reloads the list in first-request mode with the same context,
                ' so the grid no longer shows the deleted row.
                IdArea = e.CommandArgument
                Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
                ' Passes the current user's id from the session along with the area id. If this
                ' throws a business exception, no redirect happens and the error is shown on the
                ' current page.
                configuracionEmpresa.EliminarAreaOrganizacional(IdArea, IdUsuario)

                If lblIdPlanMejoramientoAmenaza.Text <> "" Then
                    idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
                    Response.Redirect("ListarAreasOrganizacionales.aspx?" & _
                                        "IdEmpresa=" & IdEmpresa & _
                                        "&IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & _
                                        "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & _
                                        "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("ListarAreasOrganizacionales.aspx?" & _
                                     "IdArea=" & IdArea & _
                                     "&IdEmpresa=" & IdEmpresa & _
                                     "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & _
                                     "&IdEstudio=" & lblIdEstudio.Text)
                ElseIf lblIdEstudio.Text <> "" Then
                    Response.Redirect("ListarAreasOrganizacionales.aspx?" & _
                                "IdEmpresa=" & IdEmpresa & _
                                "&IdEstudio=" & idEstudio)
                Else
                    Response.Redirect("ListarAreasOrganizacionales.aspx?" & _
                                    "IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & lblIdEstudio.Text)
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs the last search saved in ViewState by btnBuscar, so paging stays inside the filtered
    ''' result. When no criterion is stored, criterio is Nothing and the full company list is used.
    ''' For example, after a code search for "12", moving to the second page calls
    ''' BuscarAreaPorIdentificador(12, IdEmpresa) with NewPageIndex 1. CInt is only reached with
    ''' text that already passed TryParse, because btnBuscar stores "codigo" only in that case.
    ''' </summary>
    Protected Sub gvListaAreaOrganizacional_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAreaOrganizacional.PageIndexChanging
        Dim ds As DsAreaOrganizacional
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Dim srvConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim criterio As String = CType(ViewState("CriterioBusqueda"), String)
        Dim texto As String = CType(ViewState("TextoBusqueda"), String)
        If criterio = "codigo" Then
            ds = srvConfiguracionEmpresa.BuscarAreaPorIdentificador(CInt(texto), IdEmpresa)
        ElseIf criterio = "nombre" Then
            ds = srvConfiguracionEmpresa.BuscarAreaPorNombre(texto, IdEmpresa)
        Else
            ds = srvConfiguracionEmpresa.ConsultarAreas(IdEmpresa)
        End If
        ' PageIndex must be set before DataBind so the binding renders the requested page.
        gvListaAreaOrganizacional.PageIndex = e.NewPageIndex
        gvListaAreaOrganizacional.DataSource = ds
        gvListaAreaOrganizacional.DataBind()
    End Sub

    ''' <summary>
    ''' Opens EditarArea with no IdArea, so that page is entered in creation mode. The context is
    ''' forwarded in the same priority order as the row commands.
    ''' </summary>
    Protected Sub btnAgregarArea_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarAreaorganizacional.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("EditarArea.aspx?" & _
                                "IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & _
                                "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & _
                                "&IdEmpresa=" & IdEmpresa & _
                                "&IdEstudio=" & lblIdEstudio.Text)
        ElseIf lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("EditarArea.aspx?" & _
                             "ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & _
                             "&IdEmpresa=" & IdEmpresa & _
                             "&IdEstudio=" & lblIdEstudio.Text)
        ElseIf lblIdEstudio.Text <> "" Then
            Response.Redirect("EditarArea.aspx?" & _
                            "IdEmpresa=" & IdEmpresa & _
                            "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("EditarArea.aspx?" & _
                                    "IdEmpresa=" & IdEmpresa & _
                                    "&IdEstudio=" & lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns to the page that opened this one, chosen by context: the treatment action for the
    ''' plan context, the staff configuration screen (which receives the configuration value as
    ''' IdAccionTratamiento), the study characterization page, or company administration.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")

        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("../SistemaGestionRiesgos/EditarAccionTratamiento.aspx?" & _
                               "IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text & _
                                "&IdAccionTratamiento=" & lblIdAccionTratamiento.Text & _
                                "&IdEstudio=" & idEstudio)
        ElseIf lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("../SistemaGestionRiesgos/ConfiguracionFuncionariosAT.aspx?" & _
                               "IdAccionTratamiento=" & lblConfiguracionFuncionarios.Text & _
                                "&IdEmpresa=" & IdEmpresa & _
                                "&IdEstudio=" & idEstudio)
        ElseIf lblIdEstudio.Text <> "" Then
            ' lblIdTipoEstudio is filled only when IdEstudio arrived on the first request, which
            ' is the same condition as this branch. The label text is compared with 1 through
            ' implicit conversion. Type 1 goes to the application characterization page, and any
            ' other type goes to the process characterization page.
            If lblIdTipoEstudio.Text = 1 Then
                Response.Redirect("../SistemaGestionRiesgos/CaracterizacionAplicacionB.aspx?" & _
                                   "IdEmpresa=" & IdEmpresa & _
                                   "&IdEstudio=" & idEstudio)
            Else
                Response.Redirect("../SistemaGestionRiesgos/CaracterizacionProcesoB.aspx?" & _
                                       "IdEmpresa=" & IdEmpresa & _
                                       "&IdEstudio=" & idEstudio)
            End If
        Else
            Response.Redirect("AdministrarEmpresa.aspx?" & _
                               "IdEmpresa=" & IdEmpresa & _
                                "&IdEstudio=" & lblIdEstudio.Text)
        End If

    End Sub


    ''' <summary>
    ''' Runs for each bound row, header and footer excluded. The hidden labels lblInterna and
    ''' lblTieneOficinas hold booleans as text and are compared with Boolean.TrueString. A row whose
    ''' value is "True" shows the local resource lblInterna, and anything else shows lblExterna.
    ''' </summary>
    Protected Sub gvListaAreaOrganizacional_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAreaOrganizacional.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblInterna As Label = CType(e.Row.FindControl("lblInterna"), Label)
            Dim lblTipoArea As Label = CType(e.Row.FindControl("lblTipoArea"), Label)
            Dim lnkVerOficinas As LinkButton = CType(e.Row.FindControl("lnkVerOficinas"), LinkButton)
            Dim lblTieneOficinas As Label = CType(e.Row.FindControl("lblTieneOficinas"), Label)
            Dim lnkEliminar As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)
            If lblInterna.Text = Boolean.TrueString Then
                lblTipoArea.Text = String.Format(GetLocalResourceObject("lblInterna"))
            Else
                lblTipoArea.Text = String.Format(GetLocalResourceObject("lblExterna"))
            End If
            ' The office link is only ever switched on here. When the area has no offices, the
            ' link keeps whatever visibility the markup gives it.
            If lblTieneOficinas.Text = Boolean.TrueString Then
                lnkVerOficinas.Visible = True
            End If
            'funcionario
            Dim sesion As Sesion
            sesion = Session(WebCambios.DATOS_SESION)
            ' Profiles 3 and 6 cannot delete. The delete link is disabled and its client script is
            ' cleared, so no client-side prompt appears for the disabled link. The office link is
            ' still enabled for these profiles.
            Select Case sesion.IdPerfil
                Case 3, 6 'administrador, Facilitador
                    'funcionario solo puede ver la lista de oficinas.
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
                    lnkVerOficinas.Enabled = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Searches by code or by name within the current company. The criterion and text are saved in
    ''' ViewState so that paging repeats the same search. If rblCriterio has neither value, nothing
    ''' changes.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim srvConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Dim ds As DsAreaOrganizacional

        If rblCriterio.SelectedValue = "codigo" Then
            Dim idArea As Integer
            ' A code such as "abc" fails TryParse. The invalid-code message is then shown, the
            ' grid is hidden, and ViewState is left untouched, so paging still repeats the
            ' previous search.
            Dim isNumerico As Boolean = Integer.TryParse(txtCriterio.Text, idArea)
            If isNumerico = True Then
                ' Assigns again the value TryParse has already placed in idArea.
                idArea = txtCriterio.Text
                ViewState("CriterioBusqueda") = "codigo"
                ViewState("TextoBusqueda") = txtCriterio.Text
                ds = srvConfiguracionEmpresa.BuscarAreaPorIdentificador(idArea, IdEmpresa)
                ' Zero rows hides the grid and shows the global "not found" message. Any earlier
                ' invalid-code message is cleared in both outcomes.
                If ds.Tables(0).Rows.Count <= 0 Then
                    gvListaAreaOrganizacional.Visible = False
                    lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoArea.Visible = True
                    lblCodigoNoValido.Visible = False
                Else
                    gvListaAreaOrganizacional.DataSource = ds
                    gvListaAreaOrganizacional.DataBind()
                    gvListaAreaOrganizacional.Visible = True
                    lblNoArea.Visible = False
                    lblCodigoNoValido.Visible = False
                End If

            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAreaOrganizacional.Visible = False
                lblNoArea.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim nombreArea As String
            ' Any text, including an empty string, is passed as is to the name search. What an
            ' empty name returns is up to the business layer.
            nombreArea = txtCriterio.Text
            ViewState("CriterioBusqueda") = "nombre"
            ViewState("TextoBusqueda") = nombreArea

            ds = srvConfiguracionEmpresa.BuscarAreaPorNombre(nombreArea, IdEmpresa)
            If ds.Tables(0).Rows.Count <= 0 Then
                gvListaAreaOrganizacional.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoArea.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaAreaOrganizacional.DataSource = ds
                gvListaAreaOrganizacional.DataBind()
                gvListaAreaOrganizacional.Visible = True
                lblNoArea.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the areas report for the company, with the study id taken from the label text, which
    ''' may be empty.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Dim IdEmpresa As Integer = Request("IdEmpresa")
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteAreasOrganizacionales.aspx?" & _
                          "IdEmpresa=" & IdEmpresa & _
                          "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Opens the generic load-data page with a fixed table name and no company or study context.
    ''' </summary>
    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        Response.Redirect("CargarDatos.aspx?Tabla=AreaOrganizacional")
    End Sub

    ''' <summary>
    ''' Loads the study and copies the study type from its first row into lblIdTipoEstudio, where it
    ''' survives postbacks for btnVolver. The study must exist, because row 0 is read without a
    ''' check.
    ''' </summary>
    Private Sub ObtenerTipoEstudioPorIdEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim srvSGREtapaUno As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)

        dsEstudio = srvSGREtapaUno.CargarEstudio(idEstudio)
        lblIdTipoEstudio.Text = dsEstudio.TblEstudio(0).idTipoEstudio
    End Sub

End Class
