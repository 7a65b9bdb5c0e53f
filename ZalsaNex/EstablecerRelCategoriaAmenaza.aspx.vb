Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI.WebControls

''' <summary>
''' Links threats to a risk category: the page lists a company's threats in a grid and, when a row
''' command is clicked, saves a category–threat relation through the service locator and redirects
''' back to itself with a success flag. It is opened either with IdCategoria and IdEmpresa, or with
''' IdEstudioCategoria, from which the study, category and company are looked up one after another.
''' The identifiers are kept across postbacks in labels, and Page_Load copies them into the page
''' fields on every request so the paging, search and row handlers can use them. Searching by code
''' or description filters the grid, and paging repeats that search while criteria are present.
''' </summary>
Public Class EstablecerRelCategoriaAmenaza
    Inherits BasePage
    ''' <summary>
    ''' These fields start at 0 on every request because a new page instance is created each time;
    ''' Page_Load refills them from the labels, which keep their text across postbacks.
    ''' </summary>
    Dim idEstudio, idEmpresa, idCategoria, idEstudioCategoria As Integer
    ''' <summary>
    ''' Método que se ejecuta al cargar la pantalla
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden at the start of each request and only shown again by the
        ' catch block of the row command handler.
        ucErroresLN.Visible = False

        ' The lookups run only on the first GET; on postbacks the grid and labels keep what they
        ' already hold.
        If Not IsPostBack Then
            ' The label stores the study id so it is still available on postbacks, the redirects
            ' and the profile check in RowDataBound.
            lblIdEstudio.Text = Request("IdEstudio")
            If lblIdEstudio.Text <> "" Then
                idEstudio = lblIdEstudio.Text
            End If

            ' First entry mode, for example ?IdCategoria=5&IdEmpresa=2: threats are loaded for
            ' company 2 and the header for category 5.
            If Not IsNothing(Request("IdCategoria")) Then
                ' Llenar los datos de gvListaAmenaza
                LlenarDatosAmenazas(Request("IdEmpresa"))

                ' Cargar el nombre de la categoria
                CargarNombreCategoria(Request("IdCategoria"))
                lblIdEmpresa.Text = Request("IdEmpresa")
                lblIdCategoriaRiesgo.Text = Request("IdCategoria")

            End If

            ' Cargar el nombre de la categoria
            If Not IsNothing(Request("IdEstudioCategoria")) Then

                idEstudioCategoria = Request("IdEstudioCategoria")
                lblIdEstudioCategoria.Text = idEstudioCategoria

                ' Se consultan los registros para obtener el idEstudio y idCategoriaRiesgo
                ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(idEstudioCategoria)

                ' lblIdCategoriaRiesgo was just filled by
                ' ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria, so this call has to come
                ' after it.
                idCategoria = lblIdCategoriaRiesgo.Text
                CargarNombreCategoria(idCategoria)

                ' Passes the idEstudio field, which holds the value taken from the query string at
                ' the start of this method, not the lblIdEstudio text written during the lookup
                ' above.
                ObteneridEmpresaPorIdEstudio(idEstudio)

                ' lblIdEmpresa was written by ObteneridEmpresaPorIdEstudio, so the threat list can
                ' only be loaded after that call.
                idEmpresa = lblIdEmpresa.Text

                LlenarDatosAmenazas(idEmpresa)

            End If

        End If

        ' Obtengo los identificadores del estudio y categoria
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdCategoriaRiesgo.Text <> "" Then
            idCategoria = lblIdCategoriaRiesgo.Text
        End If

        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = lblIdEstudioCategoria.Text
        End If

        ' Request lookups ignore case, so the "Exito" parameter added by the redirects in
        ' gvListaAmenaza_RowCommand matches this "exito" check.
        If Not IsNothing(Request("exito")) Then
            lblRelacionExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            ' The string "true" is converted to a Boolean when assigned.
            lblRelacionExito.Visible = "true"
        End If

    End Sub

    ''' <summary>
    ''' Binds the company's threats to the grid, or hides the grid and shows the not-found message
    ''' when the result table has no rows.
    ''' </summary>
    Private Sub LlenarDatosAmenazas(ByVal idEmpresa As Integer)

        ' Instancia interfaz de configuración de organizacion
        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.
                            ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        ' Carga y muestra listado de amenazas
        Dim dsAmenaza As DsAmenaza
        dsAmenaza = IConfiguracionElementoSGR.ConsultarAmenazas(idEmpresa)
        If dsAmenaza.Tables(0).Rows.Count <= 0 Then
            gvListaAmenaza.Visible = False
            lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoAmenaza.Visible = True
        Else
            gvListaAmenaza.DataSource = dsAmenaza
            gvListaAmenaza.DataBind()
            gvListaAmenaza.Visible = True
            lblNoAmenaza.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Shows the category description and then, using the company id stored on the same category
    ''' row, the company name.
    ''' </summary>
    Private Sub CargarNombreCategoria(ByVal IdCategoria As Integer)

        ' Instancia interfaz de configuración de organizacion
        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.
                            ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        ' Carga la categoria y muestra su descripción
        Dim dsCategoria As DsCategoriaRiesgo
        dsCategoria = IConfiguracionElementoSGR.CargarCategoria(IdCategoria)

        ' Reads the first row of the result, so the category id is expected to return a row.
        lblDescripcionRiesgo.Text = ":  " & dsCategoria.TblCategoriaRiesgo(0).descripcionCategoria
        CargarNombreEmpresa(dsCategoria.TblCategoriaRiesgo(0).idEmpresa)

    End Sub


    ''' <summary>
    ''' Writes the first row's company name into lblNombreEmpresa.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)

        ' Instancia interfaz de configuración de organizacion
        Dim IConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.
                            ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        ' Carga la empresa y muestra su nombre
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = IConfiguracionEmpresa.CargarEmpresa(idEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Fills lblIdEstudio and lblIdCategoriaRiesgo from the first row returned for the
    ''' study-category id; Page_Load reads those labels right after this call.
    ''' </summary>
    Public Sub ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(ByVal idEstudioCategoria As Integer)

        ' Instancia interfaz de Estudio 
        Dim ISistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos =
                                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.
                                                                        SistemaGestionRiesgosEtapaDos),
                                ISistemaGestionRiesgosEtapaDos)

        ' Carga los identificadores de estudio y categoria segun el identificador
        Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio
        dsRiesgoAmenazaEstudio =
        ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria _
                                                                                            (idEstudioCategoria)

        lblIdEstudio.Text = dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio
        lblIdCategoriaRiesgo.Text = dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo

    End Sub


    ''' <summary>
    ''' Saves one category–threat relation for the clicked row, then redirects with Exito=1 so the
    ''' reloaded page shows the success message.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand

        Dim idAmenaza As Integer
        ' The ids come from the labels because they must match what the page was loaded with, even
        ' on a postback.
        Dim idCategoria As Integer = lblIdCategoriaRiesgo.Text
        Dim idEmpresa As Integer = lblIdEmpresa.Text

        Dim dsRiesgoAmenaza As New DsRiesgoAmenaza
        ' One new row is added so that index 0 exists when its fields are set below.
        dsRiesgoAmenaza.TblRiesgoAmenaza.AddTblRiesgoAmenazaRow(dsRiesgoAmenaza.TblRiesgoAmenaza.NewTblRiesgoAmenazaRow())

        Try

            'si se selecciono la opción de establecer relación se almacena la relación
            If e.CommandName = "ESTABLECER RELACION" Then
                ' CommandArgument carries the threat id of the clicked row.
                idAmenaza = e.CommandArgument
                dsRiesgoAmenaza.TblRiesgoAmenaza(0).idRiesgoAmenaza = 0
                dsRiesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo = idCategoria
                dsRiesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza = idAmenaza

                'instancia interfaz de configuración del sistema de gestión de riesgos
                Dim isgr As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                isgr.EstablecerRelacionCategoriaAmenaza(dsRiesgoAmenaza)
                Dim exito As Integer = 1

                ' When the page was opened through a study category, it redirects back in that
                ' mode. Response.Redirect ends the response, so the category-mode redirect below
                ' runs only when this branch is not taken.
                If lblIdEstudio.Text <> "" And lblIdEstudioCategoria.Text <> "" Then
                    idEmpresa = lblIdEmpresa.Text
                    idEstudioCategoria = lblIdEstudioCategoria.Text
                    Response.Redirect("EstablecerRelCategoriaAmenaza.aspx?IdEstudioCategoria=" & idEstudioCategoria & "&Exito=" & exito & "&IdEstudio=" & lblIdEstudio.Text)
                End If

                idEmpresa = Request("IdEmpresa")

                Response.Redirect("EstablecerRelCategoriaAmenaza.aspx?IdCategoria=" & idCategoria & "&IdEmpresa=" & idEmpresa & "&Exito=" & exito & "&IdEstudio=" & lblIdEstudio.Text)

            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            lblRelacionExito.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Método que se ejecuta al hacer clic sobre el 
    ''' botón volver, redirecciona la pagina a listar categorias de riesgos
    '''  </summary>
    '''  <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' Returns to the study relation page when the page was opened by study category, otherwise
        ' to the category relation list; the first redirect ends the response, so only one of them
        ' is used.
        Dim idCategoria As Integer

        If lblIdEstudioCategoria.Text <> "" Then
            ' Request reads the query string of the current URL, which still holds the values from
            ' the initial load.
            idEstudioCategoria = Request("IdEstudioCategoria")
            idEmpresa = lblIdEmpresa.Text
            Response.Redirect("../SistemaGestionRiesgos/RelacionAmenazasRiesgosEstudio.aspx?IdEstudioCategoria=" & idEstudioCategoria & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        idEmpresa = Request("IdEmpresa")
        idCategoria = Request("IdCategoria")
        Response.Redirect("ListarRelacionesCategoriaAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdCategoria=" & idCategoria & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Writes the company id of the study's first row into lblIdEmpresa, where Page_Load reads it.
    ''' </summary>
    Private Sub ObteneridEmpresaPorIdEstudio(ByVal idEstudio As Integer)

        ' Instancia interfaz de Estudio 
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno =
                                                   CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.
                                                                                           SistemaGestionRiesgosEtapaUno),
                                                   ISistemaGestionRiesgosEtapaUno)
        ' Carga el estudio segun el identificador y se obtiene la empresa
        Dim dsEstudio As DsEstudio
        dsEstudio = ISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa

    End Sub

    Protected Sub gvListaAmenaza_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAmenaza.PageIndexChanging

        ' Instancia interfaz de configuración de organizacion
        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.
                                              ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        ' With a search criterion in place, paging repeats the search so the filtered list stays
        ' in use rather than the full list.
        If txtCriterio.Text <> "" AndAlso rblCriterio.SelectedValue <> "" Then
            gvListaAmenaza.PageIndex = e.NewPageIndex
            ' The page event arguments are passed as plain EventArgs, which btnBuscar_Click
            ' accepts.
            btnBuscar_Click(sender, e)
            Return
        End If

        Dim dsAmenaza As DsAmenaza
        ' idEmpresa was refilled from lblIdEmpresa in Page_Load during this postback.
        dsAmenaza = IConfiguracionElementoSGR.ConsultarAmenazas(idEmpresa)

        gvListaAmenaza.PageIndex = e.NewPageIndex
        gvListaAmenaza.DataSource = dsAmenaza
        gvListaAmenaza.DataBind()
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click

        ' Instancia interfaz de configuración del sistema de gestión de riesgos
        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.
                                              ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Dim dsAmenazas As DsAmenaza

        '-- Consultar amenazas por criterio de codigo
        If rblCriterio.SelectedValue = "codigo" Then

            Dim codigo As Integer

            ' Non-numeric text, for example "A1", shows the invalid-code message and hides the
            ' grid without calling the service.
            If (Integer.TryParse(txtCriterio.Text, codigo)) Then
                codigo = txtCriterio.Text
                dsAmenazas = IConfiguracionElementoSGR.BuscarAmenazaPorIdentificador(codigo, idEmpresa)

                If dsAmenazas.Tables(0).Rows.Count <= 0 Then
                    gvListaAmenaza.Visible = False
                    lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAmenaza.Visible = True
                Else
                    gvListaAmenaza.DataSource = dsAmenazas
                    gvListaAmenaza.DataBind()
                    gvListaAmenaza.Visible = True
                    lblNoAmenaza.Visible = False
                    lblCodigoNoValido.Visible = False
                End If

            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAmenaza.Visible = False
            End If

            '-- Consultar amenazas por criterio de descripcion
        ElseIf rblCriterio.SelectedValue = "descripcion" Then

            Dim descripcion As String = txtCriterio.Text

            dsAmenazas = IConfiguracionElementoSGR.BuscarAmenazaPorDescripcion(idEmpresa, descripcion)

            ' An empty result hides the grid and shows the same not-found message used by
            ' LlenarDatosAmenazas.
            If dsAmenazas.Tables(0).Rows.Count <= 0 Then
                gvListaAmenaza.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoAmenaza.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaAmenaza.DataSource = dsAmenazas
                gvListaAmenaza.DataBind()
                gvListaAmenaza.Visible = True
                lblNoAmenaza.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Enables or disables the relation link of each data row according to the profile of the user
    ''' stored in the session.
    ''' </summary>
    Private Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound

        '-- Si se obtuvo el elemento
        If (e.Row.RowType = DataControlRowType.DataRow) Then

            ' Recupera los datos de sesión del usuario 
            Dim datosUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

            ' Verifica el perfil
            Select Case datosUsuario.IdPerfil
                Case 6
                    Dim boton As LinkButton = CType(e.Row.FindControl("lnkEstablecerRelacion"), LinkButton)
                    boton.Enabled = False
                Case 3
                    Dim boton As LinkButton = CType(e.Row.FindControl("lnkEstablecerRelacion"), LinkButton)
                    boton.Enabled = If(lblIdEstudio.Text = "", False, True)
            End Select

        End If

    End Sub

End Class
