Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI

''' <summary>
''' Lists the generating agents of one company and lets the user search, page, edit, delete and add
''' them. Query-string ids are copied into labels on the first request, and every later postback
''' reads them back from those labels. A threat-study id other than empty or "0" sends each
''' navigation through an alternate URL that carries IdEstudioAmenaza.
''' </summary>
Public Class ListarAgenteGenerador
    Inherits BasePage

    ''' <summary>
    ''' Company id for the current request, restored in Page_Load from lblIdEmpresa so postback
    ''' handlers such as paging, search and redirects can use it.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Threat-study id; it stays 0 when the query string lacks it, so the label then holds "0",
    ''' which the redirect checks treat like an empty value.
    ''' </summary>
    Private idEstudioAmenaza As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error panel is hidden on every request, so a business error is shown only for the
        ' postback that raised it.
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            ' When arriving from a threat study the report button is hidden and the id is kept;
            ' e.g. ?IdEstudioAmenaza=5 makes the label read "5", otherwise it reads "0".
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request.Item("IdEstudioAmenaza")
                btnReporte.Visible = False
            End If

            lblIdEstudioAmenaza.Text = idEstudioAmenaza

            ' Without IdEmpresa neither the grid nor the company name is loaded, and lblIdEmpresa
            ' ends up empty.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                LlenarDatosAgentes(Request.Item("IdEmpresa"))
                CargarNombreEmpresa(Request.Item("IdEmpresa"))
            End If
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdEstudio.Text = Request.Item("IdEstudio")

            Permisos()

        End If
        ' Fields are not kept between requests, so each postback rebuilds them from the label
        ' texts, relying on implicit string-to-Integer conversion.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If


        If lblIdEstudioAmenaza.Text <> "" Then

            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If

    End Sub

    Private Sub Permisos()
        ' Assumes the session object is present; profile 13 leaves the add button as rendered,
        ' profile 6 disables it, and profile 3 enables it only when a study id was given.
        Dim datosSesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case datosSesion.IdPerfil

            Case 13

            Case 6
                btnAgregarAgente.Enabled = False
            Case 3
                btnAgregarAgente.Enabled = lblIdEstudio.Text <> ""

        End Select
    End Sub

    ''' <summary>
    ''' Shows the name from the first company row returned, so the call expects at least one row for
    ''' the id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaCarga As Integer)
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa = configuracion.CargarEmpresa(idEmpresaCarga)

        lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Binds the agent data set when its first table has rows; otherwise it hides the grid and
    ''' shows the localized "does not exist" message.
    ''' </summary>
    Private Sub LlenarDatosAgentes(ByVal idEmpresa As Integer)
        Dim configuracionElem As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim datosAgente As DsAgenteGenerador = configuracionElem.ConsultarAgentes(idEmpresa)

        If (datosAgente.Tables(0).Rows.Count > 0) Then
            gvListaAgentes.DataSource = datosAgente
            gvListaAgentes.DataBind()
            gvListaAgentes.Visible = True
            lblNoAgente.Visible = False
        Else
            gvListaAgentes.Visible = False
            lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoAgente.Visible = True

        End If

    End Sub

    Protected Sub gvListaAgentes_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAgentes.RowCommand

        Dim idAgente As Integer

        Try

            ' CommandArgument carries the agent id as text. Response.Redirect ends the response,
            ' so when a threat study is set the first redirect wins and the second is never
            ' reached.
            If e.CommandName = "EDITAR" Then

                idAgente = Convert.ToInt32(e.CommandArgument)

                If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then

                    Response.Redirect("EditarAgenteGenerador.aspx?" + "IdAgente=" + CStr(idAgente) + "&IdEmpresa=" + CStr(idEmpresa) + "&IdEstudioAmenaza=" + CStr(idEstudioAmenaza) + "&IdEstudio=" + lblIdEstudio.Text)
                End If

                Response.Redirect("EditarAgenteGenerador.aspx?" + "IdAgente=" + CStr(idAgente) + "&IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + lblIdEstudio.Text)


            ElseIf e.CommandName = "ELIMINAR" Then

                ' After deleting, the page redirects to itself so the list is reloaded from the
                ' service, keeping the threat-study id when present.
                idAgente = Convert.ToInt32(e.CommandArgument)
                Dim configuracionElem As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

                configuracionElem.EliminarAgente(idAgente)


                If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then

                    Response.Redirect("ListarAgenteGenerador.aspx?" + "IdEmpresa=" + CStr(idEmpresa) + "&IdEstudioAmenaza=" + CStr(idEstudioAmenaza) + "&IdEstudio=" + lblIdEstudio.Text)
                End If

                Response.Redirect("ListarAgenteGenerador.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + lblIdEstudio.Text)

            End If


        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True

            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub


    Protected Sub gvListaAgentes_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound
        Dim lblInterno As Label
        Dim lblTipoAgente As Label
        Dim lnkEliminar As LinkButton

        If (e.Row.RowType = DataControlRowType.DataRow) Then

            lblInterno = DirectCast(e.Row.FindControl("lblInterno"), Label)
            lblTipoAgente = DirectCast(e.Row.FindControl("lblTipoAgente"), Label)

            ' The hidden lblInterno holds the boolean as text, so only an exact "True" maps to the
            ' internal label text and anything else shows external.
            If (lblInterno.Text = Boolean.TrueString) Then

                lblTipoAgente.Text = String.Format(GetLocalResourceObject("lblInterno"))
            Else
                lblTipoAgente.Text = String.Format(GetLocalResourceObject("lblExterno"))
            End If

            lnkEliminar = DirectCast(e.Row.FindControl("lnkEliminar"), LinkButton)
            Dim datosSesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)

            ' Profiles 6 and 3 get a disabled delete link whose client script is also cleared;
            ' profile 13 and other profiles keep it unchanged.
            Select Case datosSesion.IdPerfil
                Case 13
                    'No modifica nada

                Case 6, 3
                    lnkEliminar.Enabled = False
                    lnkEliminar.OnClientClick = ""
            End Select

        End If

    End Sub

    ''' <summary>
    ''' The grid keeps no data between postbacks, so the last search stored in ViewState is rerun
    ''' before the new page index is bound; with no stored criterion the full company list is used.
    ''' </summary>
    Protected Sub gvListaAgentes_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAgentes.PageIndexChanging
        Dim configuracionElem As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim datosAgente As DsAgenteGenerador
        If CStr(ViewState("CriterioBusqueda")) = "codigo" Then
            datosAgente = configuracionElem.BuscarAgentePorIdentificador(CInt(ViewState("TextoBusqueda")), idEmpresa)
        ElseIf CStr(ViewState("CriterioBusqueda")) = "descripcion" Then
            datosAgente = configuracionElem.BuscarAgentePorNombre(idEmpresa, CStr(ViewState("TextoBusqueda")))
        Else
            datosAgente = configuracionElem.ConsultarAgentes(idEmpresa)
        End If
        gvListaAgentes.PageIndex = e.NewPageIndex
        gvListaAgentes.DataSource = datosAgente
        gvListaAgentes.DataBind()
    End Sub

    ''' <summary>
    ''' The chosen criterion and text are saved in ViewState so the paging handler can repeat the
    ''' same query; if no radio option is selected nothing changes.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        Dim configuracionElemento As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        ' Declaración Tipos de Búsqueda
        Dim contenidoBusqueda As String
        Dim idAgente As Int32


        If rblCriterio.SelectedValue = "codigo" Then

            ' Non-numeric input such as "12a" fails TryParse, shows the invalid-code message and
            ' hides the grid without calling the service.
            If Int32.TryParse(txtCriterio.Text, idAgente) Then
                idAgente = txtCriterio.Text
                ViewState("CriterioBusqueda") = "codigo"
                ViewState("TextoBusqueda") = idAgente

                Dim resultadoBusqueda As DsAgenteGenerador = configuracionElemento.BuscarAgentePorIdentificador(idAgente, idEmpresa)


                If resultadoBusqueda.Tables(0).Rows.Count <= 0 Then
                    gvListaAgentes.Visible = False
                    lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    lblNoAgente.Visible = True
                Else
                    gvListaAgentes.DataSource = resultadoBusqueda
                    gvListaAgentes.DataBind()
                    gvListaAgentes.Visible = True
                    lblNoAgente.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else

                lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                lblCodigoNoValido.Visible = True
                gvListaAgentes.Visible = False
            End If

        ElseIf rblCriterio.SelectedValue = "descripcion" Then

            ' Name search passes the text as typed, including an empty string, to the service.
            contenidoBusqueda = txtCriterio.Text
            ViewState("CriterioBusqueda") = "descripcion"
            ViewState("TextoBusqueda") = contenidoBusqueda
            Dim resultadoBusqueda As DsAgenteGenerador = configuracionElemento.BuscarAgentePorNombre(idEmpresa, contenidoBusqueda)

            If resultadoBusqueda.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                lblNoAgente.Visible = True
            Else
                gvListaAgentes.DataSource = resultadoBusqueda
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
                lblCodigoNoValido.Visible = False
            End If

        End If
    End Sub

    Protected Sub btnAgregarAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarAgente.Click
        ' The redirect omits IdAgente, unlike the edit command, and takes the company id straight
        ' from the current query string.
        Dim idEmp As Object = Request.Item("IdEmpresa")

        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then

            Response.Redirect("EditarAgenteGenerador.aspx?" & "IdEmpresa=" & idEmp & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
        End If

        Response.Redirect("EditarAgenteGenerador.aspx?" & "IdEmpresa=" & idEmp & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        idEmpresa = Request.Item("IdEmpresa")
        ' Returns to the threat documentation page when a threat study is set; otherwise the
        ' redirect below to the elements page runs.
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then

            Response.Redirect("../SistemaGestionRiesgos/DocumentarAmenaza.aspx?" + "IdEmpresa=" + CStr(idEmpresa) + "&IdEstudioAmenaza=" + CStr(idEstudioAmenaza) + "&IdEstudio=" + lblIdEstudio.Text)
        End If

        Response.Redirect("ElementosSGR.aspx?" + "IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + lblIdEstudio.Text)

    End Sub

    ''' <summary>
    ''' Opens the agents report for the company and study taken from the query string and label.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmp As Object = Request.Item("IdEmpresa")
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteAgentesGeneradores.aspx?IdEmpresa=" & idEmp & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub
End Class
