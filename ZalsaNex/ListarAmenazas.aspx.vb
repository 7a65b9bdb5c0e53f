Imports Microsoft.VisualBasic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ListarAmenazas
    Inherits BasePage

    ''' <summary>
    ''' These values are not kept between requests, so Page_Load rebuilds idEmpresa and
    ''' idEstudioCategoria from the labels on every request; idEstudio and idCategoria are set only
    ''' on the first load of a study-category request and are not read anywhere else on this page.
    ''' </summary>
    Private idEmpresa, idEstudioCategoria, idEstudio, idCategoria As Int32

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' On the first request the identifiers come from the query string and are stored in
        ' labels, whose text survives postbacks, so later event handlers read the labels and not
        ' the URL.
        If Not IsPostBack Then
            ' IdEmpresa is copied only when present, but LlenarDatosAmenazas and
            ' CargarNombreEmpresa below still convert the label with CInt, so the page needs a
            ' numeric company id by this point.
            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If
            ' IdEstudio is copied even when absent, which leaves the label empty; Permisos and the
            ' redirects then work with an empty study id.
            lblIdEstudio.Text = Request("IdEstudio")
            'Consultar y llenar los datos correspondientes a las categorias de riesgo que estan en el estudio
            If Not IsNothing(Request.Params("IdEstudioCategoria")) Then
                ' CInt throws on a value that is not numeric, so a study-category request must
                ' carry a valid integer.
                idEstudioCategoria = CInt(Request.Params("IdEstudioCategoria"))
                lblIdEstudioCategoria.Text = CStr(idEstudioCategoria)
                'Carga los valores de idEstudio e IdCategoriaRiesgo
                ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(idEstudioCategoria)
                idEstudio = CInt(lblIdEstudio.Text)
                idCategoria = CInt(lblIdCategoriaRiesgo.Text)
                lblIdEstudioCategoria.Text = Request("IdEstudioCategoria")
                ' Within a study category the page is reached from the risk-relation flow, so the
                ' bulk load and both report buttons are hidden.
                btnCargarDatos.Visible = False
                btnReporte.Visible = False
                btnReporteRelacion.Visible = False
            End If

            LlenarDatosAmenazas(CInt(lblIdEmpresa.Text))
            CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            ' Permisos runs after the study label is final, because profile 3 enables adding only
            ' when a study id is present.
            Permisos()
        End If
        ' This runs on postbacks too, so by the time click and grid events run, the fields hold
        ' the ids kept in the labels.
        If lblIdEmpresa.Text <> CStr("") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudioCategoria.Text <> CStr("") Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
        End If

    End Sub

    ''' <summary>
    ''' Profile 6 can never add threats. Profile 3 can add only inside a study, so an empty
    ''' lblIdEstudio disables the button. Both profiles lose the bulk-load button. Any other profile
    ''' keeps the settings from the markup.
    ''' </summary>
    Private Sub Permisos()
        Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Select Case sesion.IdPerfil
            Case 6
                btnAgregarAmenaza.Enabled = False
                btnCargarDatos.Visible = False
            Case 3
                btnAgregarAmenaza.Enabled = (lblIdEstudio.Text <> "")
                btnCargarDatos.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Lists every threat of the company from the first table of the returned DsAmenaza. An empty
    ''' table hides the grid and shows the localized "lblNoExiste" text instead.
    ''' </summary>
    Private Sub LlenarDatosAmenazas(ByVal idEmpresa As Integer)

        Dim configuracionAmenazasSoftware As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Dim AmenazassoftwareLN As DsAmenaza
        AmenazassoftwareLN = configuracionAmenazasSoftware.ConsultarAmenazas(idEmpresa)

        If AmenazassoftwareLN.Tables(0).Rows.Count <= 0 Then
            gvListaAmenaza.Visible = False
            lblNoAmenaza.Text = String.Format(CType(GetGlobalResourceObject(("Idioma"), "lblNoExiste"), String))
            lblNoAmenaza.Visible = True
        Else
            gvListaAmenaza.DataSource = AmenazassoftwareLN
            gvListaAmenaza.DataBind()
            gvListaAmenaza.Visible = True
            lblNoAmenaza.Visible = False
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresas As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        'Obtiene los datos de empresa 
        Dim DsEmpresaLN As DsEmpresa
        ' Only the first row is read, so the company must exist or indexing row 0 fails.
        DsEmpresaLN = configuracionEmpresas.CargarEmpresa(IdEmpresa)
        'Rellena el label con el nombre de la empresa
        lblNombreEmpresa.Text = DsEmpresaLN.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Looks up which study and risk category an id pair belongs to and puts both values in labels
    ''' for Page_Load to read back. Only the first row is used, so the id must match at least one
    ''' row.
    ''' </summary>
    Public Sub ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(ByVal idEstudioCategoria As Integer)
        Dim relacionAmenazasRiesgosEstudioLN As DsRiesgoAmenazaEstudio

        Dim configuracionrelacionRiesgoAmenazaEtapa2 As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        relacionAmenazasRiesgosEstudioLN = configuracionrelacionRiesgoAmenazaEtapa2.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(idEstudioCategoria)

        lblIdEstudio.Text = CStr(relacionAmenazasRiesgosEstudioLN.TblRiesgoAmenazaEstudio(0).idEstudio)
        lblIdCategoriaRiesgo.Text = CStr(relacionAmenazasRiesgosEstudioLN.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo)

    End Sub


    ''' <summary>
    ''' CommandArgument carries the threat id for all three commands. Each redirect adds
    ''' IdEstudioCategoria when the page is in a study-category context, so the target page keeps
    ''' that context.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand

        'variable para recuperar el Codigo de la amenaza
        Dim idAmenaza As Integer


        ' The session user is read up front because deletion records who performed it.
        Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario = sesion.IdUsuario
        Try
            If e.CommandName = "EDITAR" Then
                idAmenaza = CInt(e.CommandArgument)
                'Se redirecciona a la edición de la amenaza seleccionada
                If lblIdEstudioCategoria.Text <> CStr("") Then
                    ' Response.Redirect ends the current request, so nothing after a redirect in
                    ' this handler runs.
                    Response.Redirect("EditarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdAmenaza=" & idAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    Response.Redirect("EditarAmenaza.aspx?idAmenaza=" & idAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
                End If
            ElseIf e.CommandName = "ELIMINAR" Then

                'Obtiene el Codigo de la amenaza en cuestión.
                idAmenaza = CInt(e.CommandArgument)

                'Llama al método borrar amenaza de la capa de lógica de negocios
                'Aquí se construye el objeto que permite acceder a los métodos de la LN.
                Dim configuracionamenazaSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
                'Realiza el llamado a la Lógica de negocios
                configuracionamenazaSGR.EliminarAmenaza(idAmenaza, idUsuario)
                ' After deleting, the page redirects to itself instead of rebinding, so the list
                ' is reloaded from the business layer with the same context parameters.
                If lblIdEstudioCategoria.Text <> CStr("") Then
                    Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    'Al final recarga la lista
                    Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
                End If
            End If
            ' This is a separate If rather than ElseIf. The earlier branches always redirect, so
            ' in practice only one command is handled.
            If e.CommandName = "VER RELACION" Then
                idAmenaza = CInt(e.CommandArgument)
                'Se redirecciona a las relaciones de la amenaza seleccionada
                If lblIdEstudioCategoria.Text <> CStr("") Then
                    Response.Redirect("ListarRelacionesAmenazaControl.aspx?idAmenaza=" & idAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
                Else
                    Response.Redirect("ListarRelacionesAmenazaControl.aspx?idAmenaza=" & idAmenaza & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-layer exceptions are caught and shown in the error control. Any other
            ' exception propagates.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaAmenaza_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaAmenaza.PageIndexChanging

        ' If a search was run, the saved criteria are written back into the controls and the
        ' search is repeated for the new page. Without this, paging would drop the filter and show
        ' the full list.
        If ViewState("CriterioBusqueda") IsNot Nothing Then
            gvListaAmenaza.PageIndex = e.NewPageIndex
            rblCriterio.SelectedValue = CStr(ViewState("CriterioBusqueda"))
            txtCriterio.Text = CStr(ViewState("TextoBusqueda"))
            btnBuscar_Click(sender, EventArgs.Empty)
            Return
        End If

        ' The company id here comes from the request and not from the idEmpresa field, and the
        ' full list is queried again because the grid keeps no data between postbacks.
        Dim idEmpresa = CInt(Request("IdEmpresa"))
        Dim lectorAmenaza As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Dim AmenazassoftwareLN As DsAmenaza
        AmenazassoftwareLN = lectorAmenaza.ConsultarAmenazas(idEmpresa)

        gvListaAmenaza.PageIndex = e.NewPageIndex
        gvListaAmenaza.DataSource = AmenazassoftwareLN
        gvListaAmenaza.DataBind()
    End Sub

    Protected Sub btnAgregarAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarAmenaza.Click
        ' When a study category is set, the redirect ends the request, so the second redirect runs
        ' only without one.
        If lblIdEstudioCategoria.Text <> CStr("") Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            Response.Redirect("EditarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("EditarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' With a study category the user returns to the risk-relation page of that study;
        ' otherwise to the elements page of the company.
        If lblIdEstudioCategoria.Text <> CStr("") Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            Response.Redirect("../SistemaGestionRiesgos/RelacionAmenazasRiesgosEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBuscar.Click
        Dim configAmenazaSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim lamenaza As DsAmenaza
        ' The criterion and text are saved in ViewState so that PageIndexChanging can repeat this
        ' search.
        ViewState("CriterioBusqueda") = rblCriterio.SelectedValue
        ViewState("TextoBusqueda") = txtCriterio.Text
        ' For "codigo" the text must parse as an integer. For example, "12a" fails TryParse, shows
        ' the invalid-code message and hides the grid, while "12" searches for threat 12 within
        ' the current company.
        If (rblCriterio.SelectedValue = "codigo") Then
            Dim codigo As Integer
            If (Integer.TryParse(txtCriterio.Text, codigo)) Then
                codigo = CInt(txtCriterio.Text)
                lamenaza = configAmenazaSGR.BuscarAmenazaPorIdentificador(codigo, idEmpresa)
                If lamenaza.Tables(0).Rows.Count <= 0 Then
                    gvListaAmenaza.Visible = False
                    lblNoAmenaza.Text = String.Format(CType(GetGlobalResourceObject(("Idioma"), "lblNoExiste"), String))
                    lblNoAmenaza.Visible = True
                Else
                    gvListaAmenaza.DataSource = lamenaza
                    gvListaAmenaza.DataBind()
                    gvListaAmenaza.Visible = True
                    lblNoAmenaza.Visible = False
                    lblCodigoNoValido.Visible = False
                End If
            Else
                lblCodigoNoValido.Text = String.Format(CType(GetGlobalResourceObject(("Idioma"), "lblValCodigoNoValido"), String))
                lblCodigoNoValido.Visible = True
                gvListaAmenaza.Visible = False
            End If
        ElseIf (rblCriterio.SelectedValue = "descripcion") Then
            Dim descripcion = txtCriterio.Text
            lamenaza = configAmenazaSGR.BuscarAmenazaPorDescripcion(idEmpresa, descripcion)
            If lamenaza.Tables(0).Rows.Count <= 0 Then
                gvListaAmenaza.Visible = False
                lblCodigoNoValido.Visible = False
                lblNoAmenaza.Text = String.Format(CType(GetGlobalResourceObject(("Idioma"), "lblNoExiste"), String))
                lblNoAmenaza.Visible = True
                lblCodigoNoValido.Visible = False
            Else
                gvListaAmenaza.DataSource = lamenaza
                gvListaAmenaza.DataBind()
                gvListaAmenaza.Visible = True
                lblNoAmenaza.Visible = False
                lblCodigoNoValido.Visible = False
            End If
        End If
    End Sub

    'Mostrar controles en GridView por cada RowDataBound
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound

        ' Only data rows have these template controls, so header and footer rows are skipped.
        If e.Row.RowType = DataControlRowType.DataRow Then
            'Busca el label lblSi
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblEventoOperativo As Label = CType(e.Row.FindControl("lblEventoOperativo"), Label)
            ' lblSi holds the bound flag as text. It is compared with Boolean.TrueString ("True")
            ' and shown as the localized yes or no.
            If lblSi.Text = Boolean.TrueString Then
                lblEventoOperativo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblSi"), String))
            Else
                lblEventoOperativo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNo"), String))
            End If
            'Busca el LinkButton lnkEliminar
            Dim EliminarRow As LinkButton = CType(e.Row.FindControl("lnkEliminar"), LinkButton)


            ' The session is read for each row. Profiles 3 and 6 get a disabled delete link with
            ' its client-side click script removed, so they cannot delete threats.
            Dim sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
            Select Case sesion.IdPerfil
                Case 3, 6
                    EliminarRow.Enabled = False
                    EliminarRow.OnClientClick = ""
            End Select

        End If
    End Sub

    ''' <summary>
    ''' The report receives the company from the field and the study from the label, which may be
    ''' empty.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnReporteRelacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporteRelacion.Click
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteAmenzaControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' The bulk-load page is told which table to load through the fixed Tabla=Amenaza parameter.
    ''' </summary>
    Protected Sub btnCargarDatos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCargarDatos.Click
        Response.Redirect("CargarDatos.aspx?Tabla=Amenaza")
    End Sub

    Private Sub gvListaAmenaza_Sorting(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSortEventArgs) Handles gvListaAmenaza.Sorting


    End Sub

End Class
