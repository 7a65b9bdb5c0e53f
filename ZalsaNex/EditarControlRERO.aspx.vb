Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Comun
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO


Partial Class EditarControlRERO
    Inherits BasePage


    ''' <summary>
    ''' Filled again on every request from the hidden labels, which keep their text across postbacks
    ''' through view state; while a label is empty, its field stays 0.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idAmenaza As Integer


    ''' <summary>
    ''' The first request reads the query string. The company is resolved from the event before its
    ''' name and combos are loaded, because both need that id. Postbacks skip this block and rely on
    ''' the labels already holding the ids.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of every request, so errors from an earlier failed save do not carry
        ' over into a later one.
        ucErroresLN.Visible = False

        If IsPostBack = False Then
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
                ' The called function writes lblIdEmpresa itself and returns that text. The event
                ' must map to a company; otherwise the empty text cannot convert to the Integer
                ' parameter of the next two calls.
                lblIdEmpresa.Text = ConsultarIdentificadorDeEmpresaPorEvento(lblIdEventoOperativo.Text)
                CargarNombreEmpresa(lblIdEmpresa.Text)
                CargarCombos(lblIdEmpresa.Text)
            End If


            If Not IsNothing(Request.Params("IdAmenaza")) Then
                ' Request's default indexer searches the same collections as Request.Params, so
                ' the null check and the read agree.
                lblIdAmenaza.Text = Request("IdAmenaza")
                consultarDatosAmenaza(lblIdAmenaza.Text)
            End If

        End If

        ' Label text converts implicitly to Integer. The empty checks avoid converting "" when a
        ' parameter was absent.
        If Not lblIdEventoOperativo.Text = "" Then
            idEventoOperativo = lblIdEventoOperativo.Text
        End If

        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If Not lblIdAmenaza.Text = "" Then
            idAmenaza = lblIdAmenaza.Text
        End If


    End Sub

    ''' <summary>
    ''' Fills the three dropdowns for the form. Class and effectiveness options are filtered by
    ''' company, while control types are loaded without a company filter. adicionaVacioADropDown
    ''' runs after each DataBind, because DataBind replaces the list's items.
    ''' </summary>
    Private Sub CargarCombos(ByVal idEmpresa As Integer)
        Dim dsClaseControl As DsClaseControl
        Dim configuracionElementoSGR As IConfiguracionElementoSGR

        configuracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dsClaseControl = configuracionElementoSGR.ConsultarClaseControl(idEmpresa)

        Dim dsEfectividadControl As DsEfectividadControl = configuracionElementoSGR.ConsultarEfectividad(idEmpresa)
        Dim dsTipoControl As DsTipoControl = configuracionElementoSGR.ConsultarTipoControl()

        drpClaseControl.DataSource = dsClaseControl
        ' Field names come from the typed dataset's column objects, so the binding follows the
        ' dataset schema instead of literal strings.
        drpClaseControl.DataTextField = dsClaseControl.TblClaseControl.textoColumn.ColumnName
        drpClaseControl.DataValueField = dsClaseControl.TblClaseControl.idClaseColumn.ColumnName
        drpClaseControl.DataBind()
        WebCambios.adicionaVacioADropDown(drpClaseControl)

        drpEfectividadControl.DataSource = dsEfectividadControl
        drpEfectividadControl.DataTextField = dsEfectividadControl.TblEfectividadControl.textoColumn.ColumnName
        drpEfectividadControl.DataValueField = dsEfectividadControl.TblEfectividadControl.idEfectividadControlColumn.ColumnName
        drpEfectividadControl.DataBind()
        WebCambios.adicionaVacioADropDown(drpEfectividadControl)

        drpTipoControl.DataSource = dsTipoControl
        drpTipoControl.DataTextField = dsTipoControl.TblTipoControl.textoColumn.ColumnName
        drpTipoControl.DataValueField = dsTipoControl.TblTipoControl.idTipoColumn.ColumnName
        drpTipoControl.DataBind()
        WebCambios.adicionaVacioADropDown(drpTipoControl)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim IConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = IConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads the first row without checking the count, so it requires that the company exists.
        lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Metodo para consultar el identificador  de la empresa por el idEventoOperativo
    ''' </summary>
    ''' <param name="idEventoOperativo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ConsultarIdentificadorDeEmpresaPorEvento(ByVal idEventoOperativo As Integer)
        ' Has no declared return type, so it returns Object holding the label text. If the query
        ' finds no row, neither label changes and the previous lblIdEmpresa text is returned.
        Dim IRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnlisisEventoOperativos As DsAnalisisEventoOperativo
        dsAnlisisEventoOperativos = IRero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        If dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdEmpresa.Text = dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Item(0).idEmpresa
            ' String.Format with no arguments returns the resource text unchanged. For event 37
            ' with description "Fraude", the label becomes "<resource text>: 37-Fraude".
            lblDatosEvento.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEvento"))) & ": " & dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Item(0).idEventoOperativo & "-" & dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Item(0).descripcionEvento
        End If

        Return lblIdEmpresa.Text
    End Function


    ''' <summary>
    ''' Metodo para consultar los datos basicos de la amenza
    ''' </summary>
    ''' <param name="idAmenaza"></param>
    ''' <remarks></remarks>
    Protected Sub consultarDatosAmenaza(ByVal idAmenaza As Integer)
        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR
        IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsAmenaza As DsAmenaza

        dsAmenaza = IConfiguracionElementoSGR.CargarAmenaza(idAmenaza)

        If dsAmenaza.TblAmenaza.Count > 0 Then
            ' Uses the same "lblEvento" resource key as the event label, followed by
            ' "id-description" of the amenaza. Nothing is shown if no row is found.
            lblDatosAmenaza.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEvento"))) & ": " & dsAmenaza.TblAmenaza.Item(0).idAmenaza & "-" & dsAmenaza.TblAmenaza.Item(0).descripcionAmenaza
        End If

    End Sub

    ''' <summary>
    ''' Checks the text length on the server against the textbox's MaxLength. With MaxLength 500, a
    ''' 501-character value fails, and the message is the resource format filled with 500.
    ''' </summary>
    Protected Sub cvDescripcionControl_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionControl.ServerValidate
        Dim cantidadCaracteres As Integer
        cantidadCaracteres = args.Value.Length
        If cantidadCaracteres > txtControl.MaxLength Then
            args.IsValid = False
            cvDescripcionControl.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtControl.MaxLength())
        Else
            args.IsValid = True
        End If
    End Sub


    ''' <summary>
    ''' Same length rule as the description validator, applied to the detail textbox and its own
    ''' MaxLength.
    ''' </summary>
    Protected Sub cvDetalleControl_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleControl.ServerValidate
        Dim cantidadCaracteres As Integer
        cantidadCaracteres = args.Value.Length
        If cantidadCaracteres > txtDetalleControl.MaxLength Then
            args.IsValid = False
            cvDetalleControl.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleControl.MaxLength())
        Else
            args.IsValid = True
        End If

    End Sub

    ''' <summary>
    ''' Metodo Que invoca la agregacion de un control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click
        ' IsValid covers every validator on the page, including both length checks, so nothing is
        ' saved if any fails.
        If Page.IsValid Then
            AgregarControl()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row DsControl from the form and hands it to GuardarControlRero. The session
    ''' must hold a Sesion object, or reading IdUsuario fails.
    ''' </summary>
    Private Sub AgregarControl()

        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

        Dim idUsuario As Integer = sesion.IdUsuario

        Dim dsControl As DsControl

        dsControl = New DsControl()

        ' The row must be added to the table before TblControl(0) can be indexed below.
        dsControl.TblControl.AddTblControlRow(dsControl.TblControl.NewTblControlRow())

        ' idControl is set to 0 here and not taken from anything on the page.
        dsControl.TblControl(0).idControl = 0
        dsControl.TblControl(0).idEmpresa = lblIdEmpresa.Text
        dsControl.TblControl(0).idClase = drpClaseControl.SelectedValue
        dsControl.TblControl(0).idEfectividadControl = drpEfectividadControl.SelectedValue
        dsControl.TblControl(0).idTipo = drpTipoControl.SelectedValue
        dsControl.TblControl(0).descripcionControl = txtControl.Text
        dsControl.TblControl(0).detalleControl = txtDetalleControl.Text
        dsControl.TblControl(0).codigo = txtCodigo.Text
        dsControl.TblControl(0).idUsuario = idUsuario
        dsControl.TblControl(0).idEventoOperativo = lblIdEventoOperativo.Text

        ' At save time the amenaza is resolved again from the event, replacing any IdAmenaza that
        ' came from the query string. If the event has no related amenaza, the label keeps its
        ' earlier text.
        lblIdAmenaza.Text = ConsultarAmenazaDeEvento(lblIdEventoOperativo.Text)

        dsControl.TblControl(0).idAmenaza = lblIdAmenaza.Text

        Dim IRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN; other exceptions
        ' propagate. On success, Aceptar and Cancelar are hidden and only Volver remains, so the
        ' same row cannot be submitted again from this form.
        Try
            IRero.GuardarControlRero(dsControl)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True

            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAceptar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Metodo para consultar la amenaza correspondiente al evento
    ''' </summary>
    ''' <param name="idEventoOperativo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function ConsultarAmenazaDeEvento(ByVal idEventoOperativo As Integer)
        ' Follows the same pattern as ConsultarIdentificadorDeEmpresaPorEvento: it updates
        ' lblIdAmenaza only when a row exists and returns the label text as Object.
        Dim IRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnlisisEventoOperativos As DsAnalisisEventoOperativo
        dsAnlisisEventoOperativos = IRero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        If dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdAmenaza.Text = dsAnlisisEventoOperativos.TblAnalisisEventoOperativo.Item(0).idAmenaza
        End If

        Return lblIdAmenaza.Text

    End Function

    ''' <summary>
    ''' Metodo para cancelar la edicion del control
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to whatever address is stored in Session("paginaVolver").
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Metodo que permite retornar a la pagina de controles asociados al evento
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEventoOperativo was copied from the label during this postback's Page_Load. For event
        ' 37 and company 5, the target is
        ' SeleccionControlesAsociadosAEvento.aspx?IdEventoOperativo=37&IdEmpresa=5.
        Response.Redirect("SeleccionControlesAsociadosAEvento.aspx?IdEventoOperativo=" & idEventoOperativo & "&" & "IdEmpresa=" & lblIdEmpresa.Text)
    End Sub
End Class
