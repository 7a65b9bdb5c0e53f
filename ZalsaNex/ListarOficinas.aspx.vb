Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls


''' <summary>
''' Shows the offices of one organizational area in a pageable grid and lets the user search, edit,
''' add, delete or report on them. On the first request, query-string values (area, study, plan,
''' action, staff-configuration flag) are copied into labels. On every request, postbacks included,
''' those labels are read back into the page fields, so event handlers depend on the labels rather
''' than on the query string. Loading the area also loads its company, whose id is kept the same way
''' for the back and report buttons. Navigation handlers rebuild the query string from the labels so
''' the context travels to the next page, and the session's profile decides which buttons and delete
''' links are available.
''' </summary>
Public Class ListarOficinas
    Inherits BasePage
    ''' <summary>
    ''' Typed Object, so these hold whatever string was assigned last (query string or label text)
    ''' and are concatenated into redirect URLs as text; they are empty until the area has been
    ''' loaded or restored from the labels.
    ''' </summary>
    Dim idArea, idEmpresa As Object
    ''' <summary>
    ''' Filled from strings by implicit conversion; each stays 0 when its query-string key or label
    ''' is absent.
    ''' </summary>
    Dim idEstudio, idPlanMejoramientoAmenaza, idAccionTratamiento, configuracionFuncionarios As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of every request; only the row-command handler shows it, after a
        ' business-logic exception.
        ucErroresLN.Visible = False


        ' Query-string parsing happens only on the first request; on postbacks the labels, kept in
        ' view state, carry these values instead.
        If Not IsPostBack Then

            lblIdEstudio.Text = Request("IdEstudio")

            ' Without IdArea the grid is not filled and the area and company names stay blank.
            If Not IsNothing(Request("IdArea")) Then
                idArea = Request("IdArea")
                ' The query-string text is converted to Integer by the parameter, so a non-numeric
                ' IdArea raises a conversion error here.
                Me.LlenarDatosOficinas(Request("IdArea"))
                'Obtiene el nombre del area
                Me.CargarNombreArea(Request("IdArea"))
            End If
            ' When IdArea was absent, idArea is still Nothing, so the label ends up empty and
            ' later requests skip restoring it.
            lblIdArea.Text = idArea

            ' A study id loads the study type, which the back button needs, and hides the
            ' bulk-load and report buttons.
            If lblIdEstudio.Text <> "" Then
                idEstudio = lblIdEstudio.Text
                ObtenerTipoEstudioPorIdEstudio(idEstudio)
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If

            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = Request("IdPlanMejoramientoAmenaza")
            End If
            ' Arriving with a treatment action also hides the bulk-load and report buttons.
            If Not IsNothing(Request("IdAccionTratamiento")) Then
                idAccionTratamiento = Request("IdAccionTratamiento")
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
            End If
            ' Assigned even when the key is missing; a missing value leaves the label empty, which
            ' the handlers read as "not in this context".
            lblIdPlanMejoramientoAmenaza.Text = Request("IdPlanMejoramientoAmenaza")
            lblIdAccionTratamiento.Text = Request("IdAccionTratamiento")

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
            End If
            lblConfiguracionFuncionarios.Text = Request("ConfiguracionFuncionarios")

            'SEGURIDADES
            Me.Permisos()

        End If

        ' Runs on every request because the fields are not kept between requests; they must be
        ' rebuilt from the labels before any event handler reads them.
        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            ' CInt expects the label to hold a whole number, as written on the first request.
            idEstudio = CInt(lblIdEstudio.Text)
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

    End Sub

    ''' <summary>
    ''' Applies profile rules from the session's Sesion object. Profile 6 loses bulk load and adding
    ''' offices. Profile 3 loses bulk load and may add offices only when a study id is present.
    ''' Other profiles keep the buttons as the first-load code left them. A session entry must
    ''' already exist.
    ''' </summary>
    Protected Sub Permisos()
        Dim sesionActual As Sesion
        sesionActual = Session(WebCambios.DATOS_SESION)
        Select Case sesionActual.IdPerfil
            Case 6
                Me.btnCargarDatos.Visible = False
                Me.btnAgregarOficina.Enabled = False
            Case 3
                Me.btnCargarDatos.Visible = False
                If lblIdEstudio.Text = "" Then
                    Me.btnAgregarOficina.Enabled = False
                Else
                    Me.btnAgregarOficina.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Binds every office of the area to the grid. When the query returns no rows, it hides the
    ''' grid and shows the localized "no offices" message from the Idioma global resources.
    ''' </summary>
    Private Sub LlenarDatosOficinas(ByVal idArea As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim datosOficina As DsOficina
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        datosOficina = servicio.ConsultarOficinas(idArea)
        If datosOficina.Tables(0).Rows.Count <= 0 Then
            Me.gvListaOficina.Visible = False
            Me.lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoOficina"))
            Me.lblNoOficina.Visible = True
        Else
            Me.gvListaOficina.DataSource = datosOficina
            Me.gvListaOficina.DataBind()
            Me.gvListaOficina.Visible = True
            Me.lblNoOficina.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the first row of the area data for its name and company id. The id is stored in
    ''' lblIdEmpresa so it survives postbacks, and is then used to load the company name. An area id
    ''' with no row fails at index 0.
    ''' </summary>
    Private Sub CargarNombreArea(ByVal idAreaOrganizacional As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim datosArea As DsAreaOrganizacional
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        datosArea = servicio.CargarAreaOrganizacional(idAreaOrganizacional)
        Me.lblNombreArea.Text = ":  " & datosArea.TblAreaOrganizacional(0).nombreArea
        Me.lblIdEmpresa.Text = datosArea.TblAreaOrganizacional(0).idEmpresa
        idEmpresa = Me.lblIdEmpresa.Text
        CargarNombreEmpresa(idEmpresa)
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim ds As DsEmpresa

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ds = servicio.CargarEmpresa(idEmpresa)
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Handles the grid's EDITAR and ELIMINAR commands, where CommandArgument is the office id.
    ''' Response.Redirect ends the response, so the first matching If wins: plan context first, then
    ''' staff configuration, then a non-zero study, then the plain fallback.
    ''' </summary>
    Protected Sub gvListaOficina_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaOficina.RowCommand
        Try
            Dim idOficina As Integer
            If e.CommandName = "EDITAR" Then
                idOficina = e.CommandArgument
                If Me.lblIdPlanMejoramientoAmenaza.Text <> "" Then
                    Response.Redirect("EditarOficina.aspx?IdOficina=" & idOficina & "&IdArea=" & idArea & _
                    "&IdPlanMejoramientoAmenaza=" & Me.lblIdPlanMejoramientoAmenaza.Text & _
                    "&IdAccionTratamiento=" & Me.lblIdAccionTratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
                End If
                If Me.lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("EditarOficina.aspx?IdOficina=" & idOficina & "&IdArea=" & idArea & _
                    "&ConfiguracionFuncionarios=" & Me.lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
                End If
                ' Example: a label of "0" skips this branch and falls through to the next line,
                ' which still forwards IdEstudio=0.
                If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
                    Response.Redirect("EditarOficina.aspx?IdOficina=" & idOficina & "&IdArea=" & idArea & "&IdEstudio=" & idEstudio)
                End If
                Response.Redirect("EditarOficina.aspx?IdOficina=" & idOficina & "&IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
            ElseIf e.CommandName = "ELIMINAR" Then
                ' Deletes the office through the service, then reloads this page with the same
                ' context so the grid shows the remaining offices.
                idOficina = e.CommandArgument

                Dim servicio As IConfiguracionEmpresa
                servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                servicio.EliminarOficina(idOficina)

                If Me.lblIdPlanMejoramientoAmenaza.Text <> "" Then
                    Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text _
                                      & "&IdAccionTratamiento=" & Me.lblIdAccionTratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
                End If
                If Me.lblConfiguracionFuncionarios.Text <> "" Then
                    Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&ConfiguracionFuncionarios=" & Me.lblConfiguracionFuncionarios.Text _
                                      & "&IdEstudio=" & lblIdEstudio.Text)
                End If
                If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
                    Me.Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdEstudio=" & idEstudio)
                End If
                Me.Response.Redirect("ListarOficinas.aspx?IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
            End If

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ' Only ExceptionLogicaNegocio is caught here; its details are handed to the error user
            ' control.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub gvListaOficina_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaOficina.PageIndexChanging
        ' A non-empty search box means a search is active. The new page index is therefore set
        ' first, and the search is re-run so the filtered results are bound instead of all
        ' offices.
        If Me.txtCriterio.Text <> "" Then
            Me.gvListaOficina.PageIndex = e.NewPageIndex
            btnBuscar_Click(sender, EventArgs.Empty)
            Exit Sub
        End If
        Dim servicio As IConfiguracionEmpresa
        Dim datosOficina As DsOficina
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Otherwise the full office list is queried again, since the grid's data source is not
        ' kept across postbacks.
        datosOficina = servicio.ConsultarOficinas(idArea)
        Me.gvListaOficina.PageIndex = e.NewPageIndex
        Me.gvListaOficina.DataSource = datosOficina
        Me.gvListaOficina.DataBind()
    End Sub

    ''' <summary>
    ''' Opens EditarOficina without an office id so an office can be created there. It passes the
    ''' same context, and as in the row command the first matching redirect ends the response.
    ''' </summary>
    Protected Sub btnAgregarOficina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarOficina.Click
        If Me.lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text _
                              & "&IdAccionTratamiento=" & Me.lblIdAccionTratamiento.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        If Me.lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&ConfiguracionFuncionarios=" & Me.lblConfiguracionFuncionarios.Text _
                         & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        If lblIdEstudio.Text <> "" AndAlso lblIdEstudio.Text <> "0" Then
            Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdEstudio=" & idEstudio)
        End If
        Response.Redirect("EditarOficina.aspx?IdArea=" & idArea & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub


    ''' <summary>
    ''' Returns to the area list of the company held in lblIdEmpresa, using the same precedence of
    ''' contexts as the other handlers.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If Me.lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdPlanMejoramientoAmenaza=" & lblIdPlanMejoramientoAmenaza.Text _
                              & "&IdAccionTratamiento=" & Me.lblIdAccionTratamiento.Text & "&IdEstudio=" & idEstudio)
        End If
        If Me.lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&ConfiguracionFuncionarios=" & Me.lblConfiguracionFuncionarios.Text _
                         & "&IdEstudio=" & idEstudio)
        End If
        If lblIdEstudio.Text <> "" Then
            ' lblIdTipoEstudio is filled only on a first request that carried a study id, so this
            ' conversion relies on that branch having run. Type 1 sends the integer idEstudio;
            ' other types send the label text.
            If CDbl(lblIdTipoEstudio.Text) = 1 Then
                Me.Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
            End If
            Me.Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Me.Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Searches offices within the current area by the criterion chosen in rblCriterio. When
    ''' neither "codigo" nor "nombre" is selected, nothing is rebound.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim servicio As IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        If Me.rblCriterio.SelectedValue = "codigo" Then
            Dim identificador As Integer
            Dim codigo As Boolean
            ' Example: "15" parses and searches identifier 15 in the area; "15a" fails, so the
            ' localized invalid-code message is shown and the grid is hidden.
            codigo = Integer.TryParse(Me.txtCriterio.Text, identificador)
            If codigo = True Then
                identificador = Me.txtCriterio.Text
                Dim ds As DsOficina

                ds = servicio.BuscarOficinaPorIdentificador(identificador, idArea)

                If ds.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaOficina.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                    Me.lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoOficina"))
                    Me.lblNoOficina.Visible = True
                Else
                    Me.gvListaOficina.DataSource = ds
                    Me.gvListaOficina.DataBind()
                    Me.gvListaOficina.Visible = True
                    Me.lblNoOficina.Visible = False
                    Me.lblCodigoNoValido.Visible = False
                End If
            Else
                Me.lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaOficina.Visible = False
                Me.lblNoOficina.Visible = False
            End If

        ElseIf Me.rblCriterio.SelectedValue = "nombre" Then
            Dim nombre As String
            nombre = Me.txtCriterio.Text
            Dim ds As DsOficina

            ' The name search uses its own "not found" resource key, lblNoExiste, unlike the code
            ' search.
            ds = servicio.BuscarOficinaPorNombre(nombre, idArea)

            If ds.Tables(0).Rows.Count <= 0 Then
                Me.gvListaOficina.Visible = False
                Me.lblCodigoNoValido.Visible = False
                Me.lblNoOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoOficina.Visible = True
            Else
                Me.gvListaOficina.DataSource = ds
                Me.gvListaOficina.DataBind()
                Me.gvListaOficina.Visible = True
                Me.lblNoOficina.Visible = False
                Me.lblCodigoNoValido.Visible = False
            End If
        End If

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Passes the area and company ids as text; idEmpresa is empty when the area was never
        ' loaded.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteOficinas.aspx?IdArea=" & idArea & "&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' Opens the bulk-load page for the office table without passing any area or study context.
        Me.Response.Redirect("CargarDatos.aspx?Tabla=Oficina")
    End Sub

    ''' <summary>
    ''' Stores the study's type, taken from the first row of the study data, in lblIdTipoEstudio so
    ''' the back button can read it on later postbacks.
    ''' </summary>
    Private Sub ObtenerTipoEstudioPorIdEstudio(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno
        Dim datosEstudio As DsEstudio
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        datosEstudio = servicio.CargarEstudio(idEstudio)
        Me.lblIdTipoEstudio.Text = datosEstudio.TblEstudio(0).idTipoEstudio
    End Sub

    ''' <summary>
    ''' Runs once per bound row. For profiles 3 and 6 the row's delete link is disabled. The cast
    ''' expects the row template to contain a control named lnkEliminar, and the session entry must
    ''' exist.
    ''' </summary>
    Private Sub gvListaOficina_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaOficina.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lnkEliminar As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)

            Dim sesionActual As Sesion
            sesionActual = Session(WebCambios.DATOS_SESION)

            Select Case sesionActual.IdPerfil
                Case 3
                    lnkEliminar.Enabled = False
                Case 6
                    lnkEliminar.Enabled = False
            End Select

        End If
    End Sub

    
End Class
