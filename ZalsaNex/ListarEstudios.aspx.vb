Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes.Constantes
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports ZalsaNex.WebCambios

''' <summary>
''' Code-behind for the page that lists a company's studies. Every request starts with a new
''' instance, so its fields hold values only for the current request. Anything needed across
''' postbacks is kept in controls such as lblIdEmpresa.
''' </summary>
Public Class ListarEstudios
    Inherits BasePage

    ''' <summary>
    ''' Assigned on first load and by the add and back handlers. It is not read back on later
    ''' postbacks, which use the query string or lblIdEmpresa instead.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Shadowed by locals of the same name in the row command and search handlers.
    ''' </summary>
    Dim idEstudio As Integer

    ''' <summary>
    ''' Evento page load. Configuracion para el load de la página
    ''' debe setearse en false a la propiedad visible de  errores logica negocio
    ''' debido a que será visibilizado al producirse un error.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on every request, so an error panel only appears on the request that raised the
        ' error.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Kept in a label because its text survives postbacks in view state. Paging reads the
            ' company id back from here.
            lblIdEmpresa.Text = Request("IdEmpresa")

            ' Runs only on first load. The visibility and enabled settings then persist through
            ' view state.
            ValidarParametrosDeUsuario()

            ' Without an IdEmpresa query value the page renders with an empty grid and no company
            ' name.
            If IsNothing(Request("IdEmpresa")) = False Then
                LlenarDatosEstudios(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            If lblIdEmpresa.Text <> "" Then
                ' The label holds the raw query text. A non-empty, non-numeric value fails this
                ' conversion.
                idEmpresa = CInt(lblIdEmpresa.Text)
            End If

        End If

    End Sub


    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim empresaFacadeLN As IConfiguracionEmpresa =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim lstEmpresa As DsEmpresa = empresaFacadeLN.CargarEmpresa(idEmpresa)
        ' Takes the first row, so the company id must match at least one row.
        lblNombreEmpresa.Text = lstEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary> 
    ''' Metodo que muestra el Listado de Estudios dependiendo de la Empresa seleccionada
    ''' </summary>
    ''' <param name="idEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub LlenarDatosEstudios(ByVal idEmpresa As Integer)
        Dim SGREtapaUnoLN As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dtsEstudio As DsEstudio
        Dim daoEstudio As New DaoEstudio

        Dim sesion As Sesion = Session(DATOS_SESION)
        ' The profile picks the data source. ComiteEmpresa gets only the studies linked to both
        ' this company and the user. Colaborador gets the user's studies with no company filter.
        ' Every other profile gets all studies of the company.
        If sesion.IdPerfil = EnumPerfil.ComiteEmpresa Then
            'SOLICITUD DE CRITERIO 48791: perfil COMITE EMPRESA solo puede ver los estudios enviados a su Usuario
            dtsEstudio = daoEstudio.ConsultarUsuarioEstudioEmpresa(lblIdEmpresa.Text, sesion.IdUsuario)
        ElseIf sesion.IdPerfil = EnumPerfil.Colaborador Then
            dtsEstudio = SGREtapaUnoLN.ConsultarEstudiosPorUsuario(sesion.IdUsuario)
        Else
            dtsEstudio = SGREtapaUnoLN.ConsultarEstudios(idEmpresa)
        End If

        ' Assumes the dataset always has a first table. An empty result hides the grid and shows
        ' the localized "lblNoExiste" text instead.
        If dtsEstudio.Tables(0).Rows.Count <= 0 Then
            gvListaEstudios.Visible = False
            lblNoEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoEstudio.Visible = True
        Else
            gvListaEstudios.DataSource = dtsEstudio
            gvListaEstudios.DataBind()
            gvListaEstudios.Visible = True
            lblNoEstudio.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Listado de estudios. Se identifica de que columna fue presionado el botón y se 
    ''' obtiene el id del estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaEstudios_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEstudios.RowCommand
        ' These locals shadow the page fields of the same names.
        Dim SGREtapaUnoLN As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim idEstudio As Integer
        Dim idEmpresa As Integer

        'Obtenemos el ID de la empresa de nuestra url.
        idEmpresa = Request("IdEmpresa")
        Dim sesion As Sesion = Session(DATOS_SESION)

        Try
            If e.CommandName = "ABRIRESTUDIO" Then
                ' The command argument is taken as the study id. It is converted implicitly to
                ' Integer.
                idEstudio = e.CommandArgument

                ' Collaborators are sent to answer the guide, and every other profile to the
                ' study's main page. Both pages receive the study and company ids.
                If sesion.IdPerfil = EnumPerfil.Colaborador Then
                    ' Response.Redirect ends the request by throwing ThreadAbortException. That
                    ' exception is not an ExceptionLogicaNegocio, so the Catch below does not
                    ' handle it.
                    Response.Redirect("../SistemaGestionRiesgos/ResponderGuia.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
                Else
                    Response.Redirect("../SistemaGestionRiesgos/PaginaSGR.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
                End If


            ElseIf e.CommandName = "EDITAR" Then
                idEstudio = e.CommandArgument
                Response.Redirect("EditarEstudio.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)

            ElseIf e.CommandName = "ELIMINAR" Then
                idEstudio = e.CommandArgument
                ' If deletion raises ExceptionLogicaNegocio, the redirect is skipped. The user
                ' control then shows the errors on this same page.
                SGREtapaUnoLN.EliminarEstudio(idEstudio)
                ' Reloading the page with only IdEmpresa goes through the first-load path, so the
                ' list is queried again without the deleted study.
                Response.Redirect("ListarEstudios.aspx?IdEmpresa=" & idEmpresa)
            End If
        Catch exc As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exc)
        End Try

    End Sub

    ''' <summary>
    ''' Evento del gridview. Paginador de controles
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaEstudios_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaEstudios.PageIndexChanging
        ' The new index must be set before rebinding, or the grid would redraw the old page.
        gvListaEstudios.PageIndex = e.NewPageIndex
        ' If a search is active, it is rerun so paging stays within the filtered results. For
        ' example, criterion "descripcion" with text "ruido" reruns the name search and shows the
        ' requested page of its matches. Hidden search controls, as for the ComiteEmpresa and
        ' Colaborador profiles, always fall back to the full list.
        If txtCriterio.Visible AndAlso rblCriterio.SelectedValue <> "" AndAlso txtCriterio.Text <> "" Then
            btnBuscar_Click(sender, e)
        Else
            ' Uses the company id stored on first load, because the postback carries no fresh
            ' query value.
            LlenarDatosEstudios(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Si presiona el boton buscar, sedefine se lo hace por codigo o por 
    ''' oportunidad de mejora
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim SGREtapaUnoLN As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dtsEstudios As DsEstudio

        Dim idEmpresa As Integer = Request("IdEmpresa")


        ' A criterion other than "codigo" or "descripcion", including none selected, leaves the
        ' grid unchanged.
        If rblCriterio.SelectedValue = "codigo" Then
            Dim idEstudio As Integer

            ' A code search loads one study by id with no company filter. For example, "12" loads
            ' study 12, while "12a" fails TryParse and shows the invalid-code message.
            If (Int32.TryParse(txtCriterio.Text, idEstudio)) Then
                idEstudio = CInt(txtCriterio.Text)
                dtsEstudios = SGREtapaUnoLN.CargarEstudio(idEstudio)


                If dtsEstudios.Tables(0).Rows.Count <= 0 Then
                    gvListaEstudios.Visible = False
                    lblCodigoNoValido.Visible = False
                    lblNoEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoEstudio.Visible = True

                Else
                    gvListaEstudios.DataSource = dtsEstudios
                    gvListaEstudios.DataBind()
                    gvListaEstudios.Visible = True
                    lblNoEstudio.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                ' The grid stays visible with whatever it last showed, so an invalid code does not
                ' clear earlier results.
                gvListaEstudios.Visible = True
            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then
            Dim nombreEstudio As String = txtCriterio.Text
            ' The name search is limited to the company from the query string.
            dtsEstudios = SGREtapaUnoLN.BuscarEstudioPorNombre(idEmpresa, nombreEstudio)

            If dtsEstudios.Tables(0).Rows.Count <= 0 Then
                gvListaEstudios.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoEstudio.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoEstudio.Visible = True

            Else
                gvListaEstudios.DataSource = dtsEstudios
                gvListaEstudios.DataBind()
                gvListaEstudios.Visible = True
                lblNoEstudio.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Evento del botón para agregar Estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAgregarEstudio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarEstudio.Click
        idEmpresa = Request("IdEmpresa")

        ' Opening the edit page without IdEstudio is how a new study is created.
        Response.Redirect("EditarEstudio.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Evento del boton.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        idEmpresa = Request("IdEmpresa")
        ' Returns to the company list, passing the current company id back.
        Response.Redirect("ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)
    End Sub


    ''' <summary>
    ''' Evento Boton Imprimir Reporte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmpresa As Integer = Request("IdEmpresa")
        ' The report receives only the company id, not the current search or page.
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteEstudios.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Establecer los parametros que el usuario puede acceder dependiendo 
    ''' de su perfil normar
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidarParametrosDeUsuario()
        Dim sesion As Sesion = Session(DATOS_SESION)
        ' ComiteEmpresa and Colaborador lose search, report and add. administradorControl keeps
        ' them all visible, but add is disabled. Any other profile sees every control.
        Select Case sesion.IdPerfil
            Case EnumPerfil.ComiteEmpresa
                lblBuscar.Visible = False
                rblCriterio.Visible = False
                lblSeleccionCriterio.Visible = False
                txtCriterio.Visible = False
                btnBuscar.Visible = False
                btnReporte.Visible = False
                btnAgregarEstudio.Visible = False
            Case EnumPerfil.Colaborador
                lblBuscar.Visible = False
                rblCriterio.Visible = False
                lblSeleccionCriterio.Visible = False
                txtCriterio.Visible = False
                btnBuscar.Visible = False
                btnReporte.Visible = False
                btnAgregarEstudio.Visible = False
            Case EnumPerfil.administradorControl
                btnAgregarEstudio.Enabled = False
        End Select
    End Sub

    Protected Sub gvListaEstudios_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaEstudios.RowDataBound
        Dim sesion As Sesion = Session(DATOS_SESION)

        ' Header and footer rows are also looked up here. The links are only touched for data
        ' rows, where both controls are expected to exist.
        Dim lnkEliminar As LinkButton = e.Row.FindControl("lnkEliminar")
        Dim lnkEditar As LinkButton = e.Row.FindControl("lnkEditar")

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Select Case sesion.IdPerfil
                ' These three profiles get no edit or delete links in any row. Clearing
                ' OnClientClick also drops the client-side script attached to the delete link.
                Case EnumPerfil.ComiteEmpresa, EnumPerfil.administradorControl, EnumPerfil.Colaborador
                    lnkEliminar.Visible = False
                    lnkEliminar.OnClientClick = ""
                    lnkEditar.Visible = False
            End Select
        End If
    End Sub

End Class
