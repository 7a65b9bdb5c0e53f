Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists a company's organizational areas in a paged grid, lets the user search them by code or
''' name, and routes edit, add, delete and back actions to other pages. The company id comes from
''' the query string on the first request and is then held in a label, so the idEmpresa field is
''' rebuilt from that label on every request before any event handler uses it. Data comes from the
''' company configuration service, fetched through the service locator in each method that needs it.
''' Search criteria are stored in view state so that paging can replay the last search instead of
''' reloading the full list.
''' </summary>
Public Class ListarAreasBCP
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request; it stays 0 until Page_Load copies it from lblIdEmpresa.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Si se pasa el id de la empresa correctamente se cargan los datos del área
        ucErroresLN.Visible = False

        ' Loading only on the first request with an IdEmpresa parameter lets postbacks keep the
        ' grid from view state; a non-numeric value makes CType throw here.
        If (Not IsPostBack) AndAlso (Not IsNothing(Request("IdEmpresa"))) Then

            'Se cargará los datos de área que tienen asociado.  
            'tomando como parámetro el id de la empresa responsable. 
            LlenarDatosAreas(CType(Request("IdEmpresa"), Integer))

            'Carga el nombre de la empresa.. 
            CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))

            ' The label carries the id across postbacks, because the field is reset on every
            ' request.
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        ' With no IdEmpresa on the first visit the label stays empty and idEmpresa remains 0 for
        ' the redirects below.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

    End Sub

    'Carga los datos del las areas haciendo uso del conjunto de datos DsAreaOrganizacional.
    'para posteriormente enlazar esto a la grilla.
    Private Sub LlenarDatosAreas(ByVal idEmpresa As Integer)

        Dim IServicio As IConfiguracionEmpresa
        IServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                              IConfiguracionEmpresa)

        Dim dsAreaOrganizacional As DsAreaOrganizacional = IServicio.ConsultarAreas(idEmpresa)

        ' Only the first table of the dataset is checked; zero rows hides the grid and shows the
        ' localized "does not exist" message instead.
        If (dsAreaOrganizacional.Tables(0).Rows.Count <= 0) Then

            gvListaAreaOrganizacional.Visible = False
            lblNoArea.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExiste"), String))
            lblNoArea.Visible = True

        Else
            'Se carga todos los datos en el gridview que hay en formulario ListarAreasBCP.aspx.
            gvListaAreaOrganizacional.DataSource = dsAreaOrganizacional
            gvListaAreaOrganizacional.DataBind()
            gvListaAreaOrganizacional.Visible = True
            lblNoArea.Visible = False

        End If

    End Sub

    'Realizar la carga de los Label para darles la capacidad de multilenguaje según las palabras del archivo Idioma.resx
    'Todo esto con el fin de identificar si es Interna o Externa.
    Protected Sub gvListaAreaOrganizacional_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAreaOrganizacional.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            ' The hidden lblInterna label in each row holds the bound boolean as text, and
            ' lblTipoArea shows its localized meaning.
            Dim lblEsInterno As Label = CType(e.Row.FindControl("lblInterna"), Label)
            Dim lblTipoArea As Label = CType(e.Row.FindControl("lblTipoArea"), Label)

            ' Only the exact text "True" gives Interna; "False", an empty value or any other text
            ' gives Externa.
            If lblEsInterno.Text = Boolean.TrueString Then
                lblTipoArea.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblInterna"), String))
            Else
                lblTipoArea.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExterna"), String))
            End If
        End If

    End Sub

    'Obtiene el nombre de la empresa.
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim IServicio As IConfiguracionEmpresa
        IServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                              IConfiguracionEmpresa)

        Dim dsNombreEmpresa As DsEmpresa = IServicio.CargarEmpresa(IdEmpresa)

        ' The first row of tblEmpresa is expected to exist, so an id with no matching company
        ' fails here.
        lblNombreEmpresa.Text = dsNombreEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub gvListaAreaOrganizacional_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAreaOrganizacional.RowCommand

        Dim idArea As Integer
        ' The user id is read from session before the command is checked, so even EDITAR needs a
        ' session object.
        Dim Sesion As Sesion = Session.Item(WebCambios.DATOS_SESION)
        Dim usuario As Integer = Sesion.IdUsuario

        Try
            ' CommandArgument holds the area id set in the grid markup; for example, area 7 of
            ' company 3 leads to EditarAreaBCP.aspx?IdArea=7&IdEmpresa=3.
            If e.CommandName = "EDITAR" Then
                idArea = CType(e.CommandArgument, Integer)
                'Se redirige al formulario de EditarAreaBCP.aspx que le corresponde.      
                Response.Redirect("EditarAreaBCP.aspx?IdArea=" & idArea & "&IdEmpresa=" & idEmpresa)

            ElseIf e.CommandName = "ELIMINAR" Then

                idArea = CType(e.CommandArgument, Integer)

                Dim servicio As IConfiguracionEmpresa
                servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                                      IConfiguracionEmpresa)

                ' The deleting user's id is passed along with the area id.
                servicio.EliminarAreaOrganizacional(idArea, usuario)

                ' Redirecting to this page with a fresh request runs the first-load path again, so
                ' the grid shows the list without the deleted area.
                Response.Redirect("ListarAreasBCP.aspx?IdEmpresa=" & idEmpresa)

            End If

        Catch excepcion As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcion)

        End Try

    End Sub

    'Este método permite realizar el cambio de las páginas dentro del gridview.
    Protected Sub gvListaAreaOrganizacional_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAreaOrganizacional.PageIndexChanging

        'Si hay una búsqueda realizada, se mantiene su resultado al cambiar de página.
        If ViewState("CriterioBusqueda") IsNot Nothing Then
            ' The new page index is set before the replayed search binds, so paging walks through
            ' the filtered results rather than the full list.
            gvListaAreaOrganizacional.PageIndex = e.NewPageIndex
            rblCriterio.SelectedValue = CType(ViewState("CriterioBusqueda"), String)
            txtCriterio.Text = CType(ViewState("TextoBusqueda"), String)
            ' Reuses the search handler with the saved criterion and text, which rebinds the grid.
            btnBuscar_Click(sender, System.EventArgs.Empty)
            Return
        End If

        'Carga los datos en el datase de areas organizacionales.
        Dim IServicio As IConfiguracionEmpresa
        IServicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                              IConfiguracionEmpresa)
        Dim dsAreaOrganizacional As DsAreaOrganizacional = IServicio.ConsultarAreas(idEmpresa)

        ' PageIndex must be set before DataBind so that the rebind shows the requested page of the
        ' full list.
        gvListaAreaOrganizacional.PageIndex = e.NewPageIndex
        gvListaAreaOrganizacional.DataSource = dsAreaOrganizacional
        gvListaAreaOrganizacional.DataBind()

    End Sub

    'Redirecciona al formulario de EditarAreaBCP.aspx
    Protected Sub btnAgregarArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnAgregarAreaorganizacional.Click
        ' No IdArea is passed, so the edit page opens for a new area of this company.
        Response.Redirect("EditarAreaBCP.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        Dim serviciosBCP As IConfiguracionEmpresa
        serviciosBCP = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
        IConfiguracionEmpresa)
        ' This reads the id from the request again instead of the field; postbacks to the same URL
        ' still carry the query string.
        Dim IdEmpresa As Integer = CType(Request("IdEmpresa"), Integer)
        ' Saving both values here lets PageIndexChanging restore and rerun this search.
        ViewState("CriterioBusqueda") = rblCriterio.SelectedValue
        ViewState("TextoBusqueda") = txtCriterio.Text

        If rblCriterio.SelectedValue = "codigo" Then

            Dim codigoArea As Integer
            Dim dsAreaOrganizacional As DsAreaOrganizacional

            ' Input such as "12" searches for code 12, while "abc" fails the parse and shows the
            ' invalid-code message with the grid hidden.
            If Integer.TryParse(txtCriterio.Text, codigoArea) Then
                codigoArea = CType(txtCriterio.Text, Integer)

                dsAreaOrganizacional = _
                    serviciosBCP.BuscarAreaPorIdentificador(codigoArea, IdEmpresa)

                ' Every branch sets the visibility of the grid and of both message labels, so no
                ' message from an earlier search stays on screen.
                If (dsAreaOrganizacional.Tables(0).Rows.Count <= 0) Then
                    gvListaAreaOrganizacional.Visible = False
                    lblNoArea.Text = String.Format(CType(GetGlobalResourceObject _
                                                         ("Idioma", "lblNoExiste"), String))
                    lblNoArea.Visible = True
                    lblCodigoNoValido.Visible = False
                Else

                    'Carga el gridview con los datos de las áreas buscadas.
                    gvListaAreaOrganizacional.DataSource = dsAreaOrganizacional
                    gvListaAreaOrganizacional.DataBind()
                    gvListaAreaOrganizacional.Visible = True
                    lblNoArea.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(CType(GetGlobalResourceObject _
                                                      ("Idioma", "lblValCodigoNoValido"), String))
                lblCodigoNoValido.Visible = True
                gvListaAreaOrganizacional.Visible = False
                lblNoArea.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "nombre" Then
            Dim listaAreas As DsAreaOrganizacional

            Dim nombreArea As String

            ' The name text is passed to the service unchanged, with no trimming or check for
            ' empty input.
            nombreArea = txtCriterio.Text

            listaAreas = serviciosBCP.BuscarAreaPorNombre( _
                                                           nombreArea, IdEmpresa)

            ' An empty result shows the same "does not exist" message as a code search with no
            ' match.
            If (listaAreas.Tables(0).Rows.Count <= 0) Then
                gvListaAreaOrganizacional.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoArea.Text = String.Format(CType(GetGlobalResourceObject _
                                                     ("Idioma", "lblNoExiste"), String))
                lblNoArea.Visible = True
                lblCodigoNoValido.Visible = False
            Else

                'Llena el gridview con los datos de el o las áreas encontradas
                gvListaAreaOrganizacional.DataSource = listaAreas
                gvListaAreaOrganizacional.DataBind()
                gvListaAreaOrganizacional.Visible = True
                lblNoArea.Visible = False
                lblCodigoNoValido.Visible = False

            End If

        End If

    End Sub

    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargarDatos.Click
        ' The fixed Tabla parameter makes the bulk-load page work on the AreaOrganizacional table,
        ' and no company id is passed.
        Response.Redirect("../Configuracion/CargarDatos.aspx?Tabla=AreaOrganizacional")
    End Sub


End Class
