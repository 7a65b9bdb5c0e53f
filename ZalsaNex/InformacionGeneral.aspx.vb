Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Comunes

''' <summary>
''' Code-behind for a web form that creates or edits the general information of one operational
''' event for a company, and keeps the provision balance of the event's risk category in step. On
''' first load, Page_Load reads IdEmpresa and IdEventoOperativo from the request and fills the
''' company name, date lists, currency list and category list. For an existing event it then
''' overwrites those defaults with the stored values. Between postbacks the ids, the previous
''' category, its previous balance and the previously used provision are kept in label text, and
''' Page_Load copies them back into the page fields on every request. Saving checks the dates, moves
''' provision amounts between category balances through the lnRERO service, and refreshes those
''' labels so that a second save starts from the new figures.
''' </summary>
Public Class InformacionGeneral
    Inherits BasePage
    ''' <summary>
    ''' Restored from lblIdEmpresa on every request, because page fields do not survive a postback;
    ''' the redirect in btnVolver_Click relies on it.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Restored from lblIdEventoOperativo on every request; it is only non-zero when an event was
    ''' loaded or has been saved.
    ''' </summary>
    Private idEventoOperativo As Integer
    ''' <summary>
    ''' Provision the event used before this edit. It is read from lblProvisionAUtilizarAntes during
    ''' Page_Load, so a click handler sees the value stored by the previous save, not one written
    ''' later in the same request.
    ''' </summary>
    Private provisionAUtilizarAntes As Decimal
    Private idCategoriaRiesgoAntes As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request, so business errors shown by a failed save
        ' disappear on the next postback.
        ucErroresLN.Visible = False
        ' Loading from services and the query string runs only on the first request; later
        ' postbacks keep the control values through view state.
        If Not IsPostBack Then
            'Cargar nombre de la empresa
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                idEmpresa = CInt(Request.Params("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ' The date lists must be filled before CargarEventoOperativo, which inserts the
                ' stored dates at index 1 and so pushes today's date down to index 2.
                LLenarFechas()
                CargarDivisas(idEmpresa)
                ' Categories and currencies are bound before the event is loaded, because
                ' CargarEventoOperativo sets SelectedValue on both lists and the values it sets
                ' must already be items in them.
                CargarCategorias(idEmpresa)
                IncializarVariables()
                ' The label text survives postbacks through view state and acts as the page's
                ' memory of the company id.
                lblIdEmpresa.Text = idEmpresa
            End If
            'Si el evento operativo ya existe se carga la informacion desde la base de datos
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                idEventoOperativo = CInt(Request.Params("IdEventoOperativo"))
                ' Runs after the defaults above, so the stored values replace the zeros and
                ' today's dates.
                CargarEventoOperativo(idEventoOperativo)
                lblIdEventoOperativo.Text = idEventoOperativo
            End If
        End If
        ' This block runs on every request, first load included, and rebuilds the fields from the
        ' labels; an empty label leaves the field at its default of 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If lblProvisionAUtilizarAntes.Text <> "" Then
            provisionAUtilizarAntes = CDec(lblProvisionAUtilizarAntes.Text)
        End If
    End Sub
    ''' <summary>
    ''' Puts 0 in the amount boxes and in the net loss label, so that a new event passes the decimal
    ''' validators and the later CDec conversions.
    ''' </summary>
    Private Sub IncializarVariables()
        txtCuantiaMonedaLegal.Text = 0
        txtCuantiaMonedaExtranjera.Text = 0
        txtCuantiaRecuperada.Text = 0
        txtCuantiaRecuperadaPorSeguro.Text = 0
        txtProvisionUtilizar.Text = 0
        lblValorPerdidaNeta.Text = 0
    End Sub
    Private Sub CargarNombreEmpresa(ByVal idEmpresaCarga As Integer)
        Dim configuracionEmpresaLN As Configuracion.IConfiguracionEmpresa
        configuracionEmpresaLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaActual As DsEmpresa
        dsEmpresaActual = configuracionEmpresaLN.CargarEmpresa(idEmpresaCarga)
        ' Uses row 0 of the returned dataset, so the company id is expected to match exactly one
        ' row.
        lblNombreEmpresa.Text = dsEmpresaActual.tblEmpresa(0).nombreEmpresa
    End Sub
    Private Sub LLenarFechas()
        ' Each list first gets whatever adicionaVacioADropDown adds, so index 1 exists for the
        ' inserts below; Insert(1, ...) on an empty list would throw.
        adicionaVacioADropDown(drpFechaIncio)
        adicionaVacioADropDown(drpFechaFin)
        adicionaVacioADropDown(drpFechaDescubrimiento)
        adicionaVacioADropDown(drpFechaContabilizacion)
        'Se pone el calendario a fecha actual
        Dim listItem1 As New ListItem(cdFechaIncio.TodaysDate, cdFechaIncio.TodaysDate)
        drpFechaIncio.Items.Insert(1, listItem1)
        drpFechaFin.Items.Insert(1, listItem1)
        drpFechaDescubrimiento.Items.Insert(1, listItem1)
        drpFechaContabilizacion.Items.Insert(1, listItem1)

        drpFechaIncio.SelectedValue = cdFechaIncio.TodaysDate
        drpFechaFin.SelectedValue = cdFechaIncio.TodaysDate
        drpFechaDescubrimiento.SelectedValue = cdFechaIncio.TodaysDate
        drpFechaContabilizacion.SelectedValue = cdFechaIncio.TodaysDate
    End Sub
    Private Sub CargarDivisas(ByVal idEmpresa As Integer)
        Dim lnRERO As RERO.IRero
        Dim dsDivisas As DsDivisa
        lnRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        dsDivisas = lnRERO.ObtenerDivisasPorIdEmpresa(idEmpresa)
        ' The dataset is bound with column names taken from the typed table, so the shown text is
        ' the currency name and the posted value is its id.
        drpDivisa.DataSource = dsDivisas
        drpDivisa.DataTextField = dsDivisas.TblDivisa.nombreDivisaColumn.ColumnName
        drpDivisa.DataValueField = dsDivisas.TblDivisa.idDivisaColumn.ColumnName
        drpDivisa.DataBind()
    End Sub
    Private Sub CargarCategorias(ByVal idEmpresa As Integer)
        Dim configuracionElementoSGRLN As Configuracion.IConfiguracionElementoSGR
        Dim dsCategoria As DsCategoriaRiesgo
        configuracionElementoSGRLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsCategoria = configuracionElementoSGRLN.ConsultarCategorias(idEmpresa)
        drpCategoriaRiesgo.DataSource = dsCategoria
        drpCategoriaRiesgo.DataTextField = dsCategoria.TblCategoriaRiesgo.descripcionCategoriaColumn.ColumnName
        drpCategoriaRiesgo.DataValueField = dsCategoria.TblCategoriaRiesgo.idCategoriaRiesgoColumn.ColumnName
        drpCategoriaRiesgo.DataBind()
        ' After DataBind the selected item is the first category, so the balance shown at first
        ' load belongs to that category.
        CargarSaldoProvisionCategoria(CInt(drpCategoriaRiesgo.SelectedValue))
    End Sub
    Private Sub CargarEventoOperativo(ByVal idEventoCarga As Integer)
        Dim lnRERO As RERO.IRero
        Dim dsEvento As DsEventoOperativo
        lnRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' Only row 0 of the result is used, so the id is expected to match one event.
        dsEvento = lnRERO.ConsultarInformacionGeneralDeEventoPorIdEvento(idEventoCarga)
        txtDescripcionEvento.Text = dsEvento.TblEventoOperativo(0).descripcionEvento
        txtDescripcionDetallada.Text = dsEvento.TblEventoOperativo(0).detalleEvento

        ' Dates are turned into strings without the time part so that they match the list item
        ' format used by the calendar handlers and can be parsed back with CDate on save.
        Dim fechaInicio As String = ObtenerFechaComoCadenaSinHora(dsEvento.TblEventoOperativo(0).fechaInicio)
        Dim fechaFin As String = ObtenerFechaComoCadenaSinHora(dsEvento.TblEventoOperativo(0).fechaFin)
        Dim fechaDescubrimiento As String = ObtenerFechaComoCadenaSinHora(dsEvento.TblEventoOperativo(0).fechaDescubrimiento)
        Dim fechaContabilizacion As String = ObtenerFechaComoCadenaSinHora(dsEvento.TblEventoOperativo(0).fechaContabilizacion)
        'Se coloca la fecha en el combo de fechas porque ahi es donde se persistira
        Dim listItem1 As New ListItem(fechaInicio, fechaInicio)
        ' Each stored date is inserted at index 1 and selected, so it sits ahead of today's date
        ' added by LLenarFechas.
        drpFechaIncio.Items.Insert(1, listItem1)
        Dim listItem2 As New ListItem(fechaFin, fechaFin)
        drpFechaFin.Items.Insert(1, listItem2)
        Dim listItem3 As New ListItem(fechaDescubrimiento, fechaDescubrimiento)
        drpFechaDescubrimiento.Items.Insert(1, listItem3)
        Dim listItem4 As New ListItem(fechaContabilizacion, fechaContabilizacion)
        drpFechaContabilizacion.Items.Insert(1, listItem4)

        drpFechaIncio.SelectedValue = fechaInicio
        drpFechaFin.SelectedValue = fechaFin
        drpFechaDescubrimiento.SelectedValue = fechaDescubrimiento
        drpFechaContabilizacion.SelectedValue = fechaContabilizacion

        ' Nullable amounts are shown as 0 when missing, so the decimal validators and CDec in
        ' GuardarEventoOperativo always get a number.
        If Not dsEvento.TblEventoOperativo(0).IscuantiaMonedaLegalNull Then
            txtCuantiaMonedaLegal.Text = dsEvento.TblEventoOperativo(0).cuantiaMonedaLegal
        Else
            txtCuantiaMonedaLegal.Text = 0
        End If
        drpDivisa.SelectedValue = dsEvento.TblEventoOperativo(0).idDivisa
        If Not dsEvento.TblEventoOperativo(0).IscuantiaMonedaExtranjeraNull Then
            txtCuantiaMonedaExtranjera.Text = dsEvento.TblEventoOperativo(0).cuantiaMonedaExtranjera
        Else
            txtCuantiaMonedaExtranjera.Text = 0
        End If
        If Not dsEvento.TblEventoOperativo(0).IscuantiaRecuperadaNull Then
            txtCuantiaRecuperada.Text = dsEvento.TblEventoOperativo(0).cuantiaRecuperada
        Else
            txtCuantiaRecuperada.Text = 0
        End If
        If Not dsEvento.TblEventoOperativo(0).IscuantiaRecuperadaPorseguroNull Then
            txtCuantiaRecuperadaPorSeguro.Text = dsEvento.TblEventoOperativo(0).cuantiaRecuperadaPorseguro
        Else
            txtCuantiaRecuperadaPorSeguro.Text = 0
        End If
        If Not dsEvento.TblEventoOperativo(0).IsperdidaNetaNull Then
            lblValorPerdidaNeta.Text = dsEvento.TblEventoOperativo(0).perdidaNeta
        Else
            lblValorPerdidaNeta.Text = 0
        End If
        ' The category and balance the event had when loaded are kept in labels;
        ' GuardarEventoOperativo compares them with the current selection to decide whether
        ' provision must be moved between categories.
        lblIdCategoriaRiesgoAntes.Text = dsEvento.TblEventoOperativo(0).idCategoriaRiesgo
        lblValorSaldoProvisionAntes.Text = dsEvento.TblEventoOperativo(0).saldoProvision
        drpCategoriaRiesgo.SelectedValue = dsEvento.TblEventoOperativo(0).idCategoriaRiesgo
        ' A non-zero idProcesoEmpresa locks the category list and shows the notice explaining why
        ' it cannot be changed.
        If dsEvento.TblEventoOperativo(0).idProcesoEmpresa <> 0 Then
            drpCategoriaRiesgo.Enabled = False
            lblCambioCategoriaNopermitido.Visible = True
        Else
            lblCambioCategoriaNopermitido.Visible = False
        End If
        ' Reloads the balance for the event's own category, replacing the one loaded for the first
        ' category in CargarCategorias.
        CargarSaldoProvisionCategoria(CInt(drpCategoriaRiesgo.SelectedValue))
        If Not dsEvento.TblEventoOperativo(0).IsprovisionUtilizadaNull Then
            txtProvisionUtilizar.Text = dsEvento.TblEventoOperativo(0).provisionUtilizada
            ' The used provision is kept twice: in the editable box and in the label that
            ' Page_Load reads into provisionAUtilizarAntes on the next postback.
            lblProvisionAUtilizarAntes.Text = dsEvento.TblEventoOperativo(0).provisionUtilizada
        Else
            txtProvisionUtilizar.Text = 0
            lblProvisionAUtilizarAntes.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' Wired to btnGuardar; saving runs only when every validator on the page, including the
    ''' server-side decimal and length checks below, has passed.
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Page.IsValid Then
            GuardarEventoOperativo()
        End If
    End Sub
    ''' <summary>
    ''' Builds a one-row dataset from the form, works out the new provision balance of the selected
    ''' category, saves the event through lnRERO and then writes that balance.
    ''' </summary>
    Private Sub GuardarEventoOperativo()
        Dim lnRERO As RERO.IRero
        lnRERO = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim nuevoSaldoProvisionPorCategoria As Decimal
        ' Reads the user id from the session object stored under WebCambios.DATOS_SESION; a
        ' missing session entry makes datosSesion Nothing.
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Dim idUsuario As Integer = datosSesion.IdUsuario
        Dim dsEvento As DsEventoOperativo
        dsEvento = New DsEventoOperativo
        ' Adds one empty row so that every later assignment can address TblEventoOperativo(0).
        dsEvento.TblEventoOperativo.AddTblEventoOperativoRow(dsEvento.TblEventoOperativo.NewTblEventoOperativoRow)
        Dim fechaInicio As Date = CDate(drpFechaIncio.SelectedValue)
        Dim fechaFin As Date = CDate(drpFechaFin.SelectedValue)
        Dim fechaDescubrimiento As Date = CDate(drpFechaDescubrimiento.SelectedValue)
        Dim fechaContabilizacion As Date = CDate(drpFechaContabilizacion.SelectedValue)
        ' End, discovery and accounting dates may not be earlier than the start date; the first
        ' rule broken shows its label and stops before anything is saved or any balance changes.
        If fechaFin < fechaInicio Then
            lblFechaFinNoValida.Visible = True
            Return
        End If
        If fechaDescubrimiento < fechaInicio Then
            lblFechaDescubrimientoNoValido.Visible = True
            Return
        End If
        If fechaContabilizacion < fechaInicio Then
            lblFechaContabilizacionNoValida.Visible = True
            Return
        End If
        If lblIdEventoOperativo.Text <> "" Then
            dsEvento.TblEventoOperativo(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
            ' Same category as when loaded: only the change in used provision affects its balance.
            If drpCategoriaRiesgo.SelectedValue = lblIdCategoriaRiesgoAntes.Text Then
                ' Example: provision used before 100, new provision 150, current balance 500;
                ' diferencia is -50, so the new balance is 450. If the provision drops to 60,
                ' diferencia is 40 and the balance becomes 540. All three branches below reduce to
                ' balance plus diferencia.
                Dim diferencia As Decimal = provisionAUtilizarAntes - Convert.ToDecimal(txtProvisionUtilizar.Text)
                If diferencia > 0 Then
                    nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvision.Text) + diferencia
                ElseIf diferencia < 0 Then
                    nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvision.Text) + diferencia
                Else
                    nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvision.Text)
                End If
            Else
                ' Category changed: the provision used before is given back to the old category,
                ' whose balance is taken from lblValorSaldoProvisionAntes, or from 0 when that
                ' label is empty.
                If lblValorSaldoProvisionAntes.Text <> "" Then
                    nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvisionAntes.Text) + provisionAUtilizarAntes
                Else
                    nuevoSaldoProvisionPorCategoria = 0 + provisionAUtilizarAntes
                End If
                ' The old category update and the removal of the event's subcategory links both
                ' run before the event is saved, outside the Try below.
                lnRERO.ActualizarSaldoProvisionDeCategoria(lblIdCategoriaRiesgoAntes.Text, nuevoSaldoProvisionPorCategoria)
                lnRERO.EliminarRelacionEventoSubcategorias(CInt(lblIdEventoOperativo.Text))
                ' Subtracting two label strings makes VB convert both to Double before
                ' Convert.ToDecimal. Example: balance 300 and provision 80 give 220 for the newly
                ' selected category.
                nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvision.Text - txtProvisionUtilizar.Text)
            End If
        Else
            ' Id 0 marks a new event for the save call; the whole provision is taken from the
            ' selected category's balance.
            dsEvento.TblEventoOperativo(0).idEventoOperativo = 0
            nuevoSaldoProvisionPorCategoria = Convert.ToDecimal(lblValorSaldoProvision.Text - txtProvisionUtilizar.Text)
        End If
        dsEvento.TblEventoOperativo(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsEvento.TblEventoOperativo(0).descripcionEvento = txtDescripcionEvento.Text
        dsEvento.TblEventoOperativo(0).detalleEvento = txtDescripcionDetallada.Text
        dsEvento.TblEventoOperativo(0).fechaInicio = fechaInicio
        dsEvento.TblEventoOperativo(0).fechaFin = fechaFin
        dsEvento.TblEventoOperativo(0).fechaDescubrimiento = fechaDescubrimiento
        dsEvento.TblEventoOperativo(0).fechaContabilizacion = fechaContabilizacion
        dsEvento.TblEventoOperativo(0).cuantiaMonedaLegal = CDec(txtCuantiaMonedaLegal.Text)
        dsEvento.TblEventoOperativo(0).idDivisa = CInt(drpDivisa.SelectedValue)
        dsEvento.TblEventoOperativo(0).cuantiaMonedaExtranjera = CDec(txtCuantiaMonedaExtranjera.Text)
        dsEvento.TblEventoOperativo(0).cuantiaRecuperada = CDec(txtCuantiaRecuperada.Text)
        dsEvento.TblEventoOperativo(0).cuantiaRecuperadaPorseguro = CDec(txtCuantiaRecuperadaPorSeguro.Text)
        ' Net loss is sent as shown on the page; the value returned by the save replaces it on the
        ' page afterwards.
        dsEvento.TblEventoOperativo(0).perdidaNeta = CDec(lblValorPerdidaNeta.Text)
        dsEvento.TblEventoOperativo(0).idCategoriaRiesgo = CInt(drpCategoriaRiesgo.SelectedValue)
        dsEvento.TblEventoOperativo(0).provisionUtilizada = CDec(txtProvisionUtilizar.Text)
        dsEvento.TblEventoOperativo(0).idUsuario = idUsuario
        Try
            ' The returned dataset replaces the local one, so the net loss and the event id shown
            ' afterwards come from the save call.
            dsEvento = lnRERO.GuardarInformacionGeneralEventoOperativo(dsEvento)
            lblValorPerdidaNeta.Text = dsEvento.TblEventoOperativo(0).perdidaNeta
            ' The selected category's balance is written only after the event has been saved
            ' without a business exception.
            lnRERO.ActualizarSaldoProvisionDeCategoria(CInt(drpCategoriaRiesgo.SelectedValue), nuevoSaldoProvisionPorCategoria)
            lblValorSaldoProvision.Text = nuevoSaldoProvisionPorCategoria
            lblValorSaldoProvision.Visible = True
            lblNoExisteSaldo.Visible = False
            ' These labels become the new baseline, so a second save without reloading updates the
            ' same event and compares against what was just stored instead of the loaded values.
            lblProvisionAUtilizarAntes.Text = txtProvisionUtilizar.Text
            lblIdEventoOperativo.Text = dsEvento.TblEventoOperativo(0).idEventoOperativo
            lblIdCategoriaRiesgoAntes.Text = drpCategoriaRiesgo.SelectedValue
            lblValorSaldoProvisionAntes.Text = nuevoSaldoProvisionPorCategoria
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            lblCambioCategoriaNopermitido.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the page URL stored in the session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Response.Redirect with only a URL ends the response, so the second redirect runs only
        ' when no event id is stored. The ids come from the fields rebuilt in Page_Load, so an
        ' event saved earlier on this page is included.
        If lblIdEventoOperativo.Text <> "" Then
            Response.Redirect("RegistroEventoOperativo.aspx?" & "IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("RegistroEventoOperativo.aspx?" & "IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub cvDescripcionDetallada_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionDetallada.ServerValidate
        ' Compares the posted text length with the box's MaxLength through
        ' NumeroCaracteresEsValido; the message is filled in with that limit either way.
        args.IsValid = NumeroCaracteresEsValido(args.Value.Length, txtDescripcionDetallada.MaxLength)
        cvDescripcionDetallada.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionDetallada.MaxLength)
    End Sub
    Protected Sub drpFechaIncio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaIncio.SelectedIndexChanged
        ' Picking an entry in the drop-down opens the matching calendar, which the handler below
        ' closes again.
        cdFechaIncio.Visible = True
        cdFechaIncio.Focus()
    End Sub
    Protected Sub cdFechaIncio_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaIncio.SelectionChanged
        ' The list is rebuilt with the same layout LLenarFechas uses, so the chosen day always
        ' sits at index 1 and the parse in GuardarEventoOperativo sees it.
        drpFechaIncio.Items.Clear()
        adicionaVacioADropDown(drpFechaIncio)
        Dim listItem1 As New ListItem(cdFechaIncio.SelectedDate, cdFechaIncio.SelectedDate)
        drpFechaIncio.Items.Insert(1, listItem1)
        drpFechaIncio.SelectedValue = cdFechaIncio.SelectedDate
        cdFechaIncio.Visible = False
        drpFechaIncio.Visible = True
        ' Clears the error label for this date, since a new start date may make earlier checks
        ' pass.
        lblFechaInicioNoValida.Visible = False
    End Sub
    Protected Sub drpFechaFin_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaFin.SelectedIndexChanged
        cdFechaFin.Visible = True
        cdFechaFin.Focus()
    End Sub
    Protected Sub cdFechaFin_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaFin.SelectionChanged
        ' Same rebuild as for the start date, with the chosen end day at index 1.
        drpFechaFin.Items.Clear()
        adicionaVacioADropDown(drpFechaFin)
        Dim listItem1 As New ListItem(cdFechaFin.SelectedDate, cdFechaFin.SelectedDate)
        drpFechaFin.Items.Insert(1, listItem1)
        drpFechaFin.SelectedValue = cdFechaFin.SelectedDate
        cdFechaFin.Visible = False
        drpFechaFin.Visible = True
        ' Hides the message shown when the end date was earlier than the start date.
        lblFechaFinNoValida.Visible = False
    End Sub
    Protected Sub drpFechaDescubrimiento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaDescubrimiento.SelectedIndexChanged
        cdFechaDescubrimiento.Visible = True
        cdFechaDescubrimiento.Focus()
    End Sub
    Protected Sub cdFechaDescubrimiento_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaDescubrimiento.SelectionChanged
        ' Rebuilds the discovery date list with the chosen day at index 1.
        drpFechaDescubrimiento.Items.Clear()
        adicionaVacioADropDown(drpFechaDescubrimiento)
        Dim listItem1 As New ListItem(cdFechaDescubrimiento.SelectedDate, cdFechaDescubrimiento.SelectedDate)
        drpFechaDescubrimiento.Items.Insert(1, listItem1)
        drpFechaDescubrimiento.SelectedValue = cdFechaDescubrimiento.SelectedDate
        cdFechaDescubrimiento.Visible = False
        drpFechaDescubrimiento.Visible = True
        ' Hides the message shown when the discovery date was earlier than the start date.
        lblFechaDescubrimientoNoValido.Visible = False
    End Sub
    Protected Sub drpFechaContabilizacion_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFechaContabilizacion.SelectedIndexChanged
        cdFechaContabilizacion.Visible = True
        cdFechaContabilizacion.Focus()
    End Sub
    Protected Sub cdFechaContabilizacion_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cdFechaContabilizacion.SelectionChanged
        ' Rebuilds the accounting date list with the chosen day at index 1.
        drpFechaContabilizacion.Items.Clear()
        adicionaVacioADropDown(drpFechaContabilizacion)
        Dim listItem1 As New ListItem(cdFechaContabilizacion.SelectedDate, cdFechaContabilizacion.SelectedDate)
        drpFechaContabilizacion.Items.Insert(1, listItem1)
        drpFechaContabilizacion.SelectedValue = cdFechaContabilizacion.SelectedDate
        cdFechaContabilizacion.Visible = False
        drpFechaContabilizacion.Visible = True
        ' Hides the message shown when the accounting date was earlier than the start date.
        lblFechaContabilizacionNoValida.Visible = False
    End Sub
    Protected Sub drpCategoriaRiesgo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpCategoriaRiesgo.SelectedIndexChanged
        ' Shows the balance of the newly chosen category; GuardarEventoOperativo later reads that
        ' label as the current balance.
        CargarSaldoProvisionCategoria(CInt(drpCategoriaRiesgo.SelectedValue))
        drpCategoriaRiesgo.Focus()
    End Sub
    ''' <summary>
    ''' Loads one category and shows its provision balance, which is the figure
    ''' GuardarEventoOperativo takes as the category's current balance.
    ''' </summary>
    Private Sub CargarSaldoProvisionCategoria(ByVal idCategoria As Integer)
        Dim configuracioElementoSGRLN As Configuracion.IConfiguracionElementoSGR
        configuracioElementoSGRLN = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsCategoriaActual As DsCategoriaRiesgo
        dsCategoriaActual = configuracioElementoSGRLN.CargarCategoria(idCategoria)
        If Not dsCategoriaActual.TblCategoriaRiesgo(0).IssaldoProvisionNull Then
            lblValorSaldoProvision.Text = dsCategoriaActual.TblCategoriaRiesgo(0).saldoProvision
            lblNoExisteSaldo.Visible = False
            lblValorSaldoProvision.Visible = True
        Else
            lblNoExisteSaldo.Text = GetLocalResourceObject("lblNoExisteSaldoProvision")
            lblNoExisteSaldo.Visible = True
            lblValorSaldoProvision.Visible = False
            lblValorSaldoProvision.Text = 0
        End If

    End Sub
    Protected Sub cvCuantiaMonedaLegal_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCuantiaMonedaLegal.ServerValidate
        ' DecimalEsValido decides validity; the message includes the entered text, HTML-encoded so
        ' it is shown literally.
        args.IsValid = DecimalEsValido(args.Value)
        cvCuantiaMonedaLegal.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtCuantiaMonedaLegal.Text))
    End Sub
    Protected Sub cvCuantiaMonedaExtranjera_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCuantiaMonedaExtranjera.ServerValidate
        ' Same decimal check and message as the local currency amount, for the foreign currency
        ' amount.
        args.IsValid = DecimalEsValido(args.Value)
        cvCuantiaMonedaExtranjera.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtCuantiaMonedaExtranjera.Text))
    End Sub
    Protected Sub cvCuantiaRecuperada_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCuantiaRecuperada.ServerValidate
        ' Same decimal check for the recovered amount, so the CDec in GuardarEventoOperativo gets
        ' a number.
        args.IsValid = DecimalEsValido(args.Value)
        cvCuantiaRecuperada.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtCuantiaRecuperada.Text))
    End Sub
    Protected Sub cvCuantiaRecuperadaPorSeguro_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvCuantiaRecuperadaPorSeguro.ServerValidate
        ' Same decimal check for the amount recovered through insurance.
        args.IsValid = DecimalEsValido(args.Value)
        cvCuantiaRecuperadaPorSeguro.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtCuantiaRecuperadaPorSeguro.Text))
    End Sub
    Protected Sub cvProvisionUtilizar_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvProvisionUtilizar.ServerValidate
        ' Same decimal check for the provision to use, which the balance arithmetic in
        ' GuardarEventoOperativo also reads.
        args.IsValid = DecimalEsValido(args.Value)
        cvProvisionUtilizar.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtProvisionUtilizar.Text))
    End Sub

End Class
