Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class AnalisisHallazgoCumplNorma
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idCapituloOficinaAuditoria As Integer
    Dim idOficinaAuditoria As Integer
    Dim idHallazgoCumplimientoNorma As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request: the first load reads the ids from the query string and fills the
        ' page, and every request then restores the ids from hidden labels into the page fields.
        ucErroresLN.Visible = False
        ' The query-string blocks run in a set order. The empresa block fills the priority lists
        ' that ConsultarDatosHallazgo later selects from. The capitulo block fills
        ' lblIdOficinaAuditoria and lblIdCapitulo, which ConsultarCausasHallazsgo reads.
        If Not IsPostBack Then
            'Obtiene el Id Empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' CInt throws if the query value is not numeric, so a malformed IdEmpresa stops
                ' the load before anything is shown.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = Request("IdEmpresa")
                'Cargar Prioridad
                cargarPrioridad(idEmpresa)
            End If

            'Obtiene el id del capitulo Oficina Auditoria
            If Not IsNothing(Request("IdCapituloOficinaAuditoria")) Then
                idCapituloOficinaAuditoria = CInt(Request("IdCapituloOficinaAuditoria"))
                lblIdCapituloOficinaAuditoria.Text = Request("IdCapituloOficinaAuditoria")
                ConsultarDatosOficinaAndCapitulo(idCapituloOficinaAuditoria)

            End If
            If Not IsNothing(Request("IdHallazgoCumplimientoNorma")) Then
                idHallazgoCumplimientoNorma = CInt(Request("IdHallazgoCumplimientoNorma"))
                CargarAnalisisHallazgo(idHallazgoCumplimientoNorma)
                lblIdHallazgoCumplimientoNorma.Text = CStr(idHallazgoCumplimientoNorma)
            End If
        End If
        ' Page fields start at zero on each request, so postback handlers such as btnVolver_Click
        ' and gvCausasHallazgo_RowCommand see the ids only through these label reads. For example,
        ' lblIdEmpresa "7" gives idEmpresa 7; a blank label leaves it at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdHallazgoCumplimientoNorma.Text <> "" Then
            idHallazgoCumplimientoNorma = CInt(lblIdHallazgoCumplimientoNorma.Text)
        End If
        If lblIdCapituloOficinaAuditoria.Text <> "" Then
            idCapituloOficinaAuditoria = CInt(lblIdCapituloOficinaAuditoria.Text)
        End If
    End Sub
    ''' <summary>
    ''' Shows the company name from the first row returned for the id, so the service must return at
    ''' least one row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim iservicioConfigEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtEmpresa As DsEmpresa = iservicioConfigEmpresa.CargarEmpresa(idEmpresaConsulta)
        lblNombreEmpresa.Text = dtEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Binds one prioridad dataset to both drpPrioridad and drpImpacto. Both lists therefore offer
    ''' the same options, with PrioridadRecomendacion as text and idPrioridad as value.
    ''' </summary>
    Protected Sub cargarPrioridad(ByVal idEmpresa As Integer)
        Dim iservicioConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim listaPrioridad As DsPrioridadAccionTratamiento = iservicioConfiguracionElementoSGR.ConsultarPrioridadAccionesTratamiento(idEmpresa)
        drpPrioridad.DataSource = listaPrioridad
        drpPrioridad.DataTextField = listaPrioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpPrioridad.DataValueField = listaPrioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpPrioridad.DataBind()

        ' Applied after DataBind, because DataBind would rebuild the list and replace any item
        ' added before it.
        WebCambios.adicionaVacioADropDown(Me.drpPrioridad)

        drpImpacto.DataSource = listaPrioridad
        drpImpacto.DataTextField = listaPrioridad.TBLPrioridadAccionTratamiento.PrioridadRecomendacionColumn.ColumnName
        drpImpacto.DataValueField = listaPrioridad.TBLPrioridadAccionTratamiento.idPrioridadColumn.ColumnName
        drpImpacto.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpImpacto)
    End Sub
    ''' <summary>
    ''' Stores idCapitulo and idOficinaAuditoria from the first row in labels. This keeps them for
    ''' later requests and for the causes query, and also builds the office and chapter captions.
    ''' </summary>
    Protected Sub ConsultarDatosOficinaAndCapitulo(ByVal idCapituloOficinaAuditoria As Integer)
        Dim iServicioAuditoriaSGR As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim listaOficinaAuditoria As DsCapituloOficinaAuditoria = iServicioAuditoriaSGR.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)
        lblIdCapitulo.Text = CStr(listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).idCapitulo)
        lblIdOficinaAuditoria.Text = CStr(listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).idOficinaAuditoria)
        ' The row's creadaPorUsuario flag picks the caption. When true it shows the office id and
        ' name, for example "12-Centro" after the localized lblOficina text. Otherwise it shows
        ' only nombreArea after the localized lblArea text.
        If listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).creadaPorUsuario Then
            lblDatosOficina.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblOficina"))) & ": " & CStr(listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).idOficina) & "-" & listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).nombreOficina
        Else
            lblDatosOficina.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblArea"))) & ": " & listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).nombreArea
        End If
        lblDatosOficina.Visible = True
        lblDatosOficina.Visible = True
        lblDatosCapitulo.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCapitulo"))) & ": " & CStr(listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).idCapitulo) & "-" & listaOficinaAuditoria.TblCapituloOficinaAuditoria.Item(0).descripcionCapitulo

    End Sub
    ''' <summary>
    ''' Loads the finding's own fields first and then its causes. The causes query depends on the
    ''' chapter and office labels, not on this id.
    ''' </summary>
    Protected Sub CargarAnalisisHallazgo(ByVal idHallazgoCumplimientoNorma As Integer)
        ConsultarDatosHallazgo(idHallazgoCumplimientoNorma)
        ConsultarCausasHallazsgo(idHallazgoCumplimientoNorma)
    End Sub
    'Carga los datos del hallazgo
    Protected Sub ConsultarDatosHallazgo(ByVal idHallazgoCumplimientoNorma As Integer)
        Dim iserviciosgr As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)

        ' Fills the grid and the edit controls from the first returned row. Each nullable column
        ' is checked first, because reading a null typed column would throw.
        Dim ListaHallazgo As DsHallazgoCumplimientoNorma = iserviciosgr.ConsultarHallazgoAuditoriaCumplimientoNormaPorId(idHallazgoCumplimientoNorma)
        ' Asigna datos a los controles
        gvHallazgos.DataSource = ListaHallazgo
        gvHallazgos.DataBind()
        gvHallazgos.Visible = True
        If Not ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsimpactoNull() Then
            txtImpacto.Text = ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).impacto
        Else
            txtImpacto.Text = ""

        End If
        If Not ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsrecomendacionNull() Then
            txtRecomendacion.Text = ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).recomendacion
        Else
            txtRecomendacion.Text = ""

        End If
        If Not ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsidPrioridadNull() Then
            ' Setting SelectedValue needs a matching item already bound by cargarPrioridad, or the
            ' assignment throws.
            drpPrioridad.SelectedValue = CStr(ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridad)
        Else
            drpPrioridad.SelectedValue = ""
        End If
        If Not ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).IsidPrioridadImpactoNull() Then
            drpImpacto.SelectedValue = CStr(ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridadImpacto)
        Else
            drpImpacto.SelectedValue = ""
        End If
    End Sub
    ''' <summary>
    ''' Looks up causes by office-audit and chapter ids parsed from labels. It runs only after
    ''' ConsultarDatosOficinaAndCapitulo has filled those labels; blank labels make CInt throw.
    ''' </summary>
    Protected Sub ConsultarCausasHallazsgo(ByVal idHallazgoCumplimientoNorma As Integer)
        Dim iserviciosgr As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Dim ListaCausas As DsMotivoIncumplimientoSgr = iserviciosgr.ConsultarCausasDeHallazgoPorCapituloAndOficina(CInt(lblIdOficinaAuditoria.Text), CInt(lblIdCapitulo.Text))
        gvCausasHallazgo.DataSource = ListaCausas
        gvCausasHallazgo.DataBind()
        gvCausasHallazgo.Visible = True

    End Sub
    ''' <summary>
    ''' Compares the submitted text length with the textbox's MaxLength through
    ''' WebCambios.NumeroCaracteresEsValido. It fills the error text with that limit; with MaxLength
    ''' 500, the lblMaximoCaracter format receives 500 as its argument.
    ''' </summary>
    Protected Sub cvImpacto_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvImpacto.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtImpacto.MaxLength)
        cvImpacto.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtImpacto.MaxLength)
    End Sub
    Protected Sub cvRecomendcion_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvRecomendcion.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtRecomendacion.MaxLength)
        cvRecomendcion.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtRecomendacion.MaxLength)
    End Sub
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        ' Saves only when every validator on the page, including the two length checks above, has
        ' passed.
        If Page.IsValid Then
            GuardarAnalisisHallazgo()
        End If
    End Sub
    ''' <summary>
    ''' Builds a new single-row dataset holding only the id, impacto, recomendacion and the two
    ''' priority ids, and sends it to the service for saving.
    ''' </summary>
    Private Sub GuardarAnalisisHallazgo()
        Dim ListaHallazgo As New DsHallazgoCumplimientoNorma
        ListaHallazgo.TblHallazgoCumplimientoNorma.AddTblHallazgoCumplimientoNormaRow(ListaHallazgo.TblHallazgoCumplimientoNorma.NewTblHallazgoCumplimientoNormaRow)
        ' The id comes from the hidden label, so a save is possible only when the first load
        ' received IdHallazgoCumplimientoNorma.
        ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idHallazgoCumplimientoNorma = CInt(lblIdHallazgoCumplimientoNorma.Text)
        ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).impacto = txtImpacto.Text
        ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).recomendacion = txtRecomendacion.Text

        ' An empty selection is sent as 0 rather than null. For example, a blank drpPrioridad
        ' stores idPrioridad 0, and selecting value "3" stores 3.
        If drpPrioridad.SelectedValue <> "" Then
            ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridad = CInt(drpPrioridad.SelectedValue)
        Else
            ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridad = 0
        End If
        If drpImpacto.SelectedValue <> "" Then
            ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridadImpacto = CInt(drpImpacto.SelectedValue)

        Else
            ListaHallazgo.TblHallazgoCumplimientoNorma.Item(0).idPrioridadImpacto = 0

        End If

        Dim iserviciosgr As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)

        Try
            ' The success message and button swap run only if the service returns normally. After
            ' a save, only Volver is offered, so the same form cannot be submitted twice from this
            ' view.
            iserviciosgr.GuardarAnalisisHallazgoAuditoriaCumplimientoNormas((ListaHallazgo))
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            Call ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The command argument of a "VER NORMAS" row is parsed as the motive id. The redirect also
    ''' passes the finding and chapter ids restored in Page_Load, so the next page can return to
    ''' this context.
    ''' </summary>
    Protected Sub gvCausasHallazgo_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvCausasHallazgo.RowCommand
        Try
            If e.CommandName = "VER NORMAS" Then
                Dim idMotivoIncumplimientoSGR As Integer = CInt(e.CommandArgument)
                Response.Redirect("ListarNormasPorMotivoIncumplimiento.aspx?IdHallazgoCumplimientoNorma=" & idHallazgoCumplimientoNorma.ToString _
                                  & "&idMotivoIncumplimientoSgr=" & idMotivoIncumplimientoSGR.ToString & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria.ToString)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            Call ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns to the findings list using the chapter and company ids restored from labels in
    ''' Page_Load; either is 0 if its label was never set.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarHallazgosCumplNormas.aspx?IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria.ToString & "&IdEmpresa=" & idEmpresa.ToString)

    End Sub
End Class
