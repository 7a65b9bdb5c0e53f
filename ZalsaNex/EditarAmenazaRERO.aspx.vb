Imports ZalsaNex.BasePage
Imports Com.Alvozo.LogicaNegocio
Imports System.Data
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

''' <summary>
''' Code-behind that adds a threat linked to an operational event; the company and event ids travel
''' between postbacks in hidden labels rather than in fields.
''' </summary>
Public Class EditarAmenazaRERO
    Inherits BasePage

    ''' <summary>
    ''' These fields are reset on every request and refilled by Page_Load from the labels, so they
    ''' only hold values after Page_Load has run.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEventoOperativo As Integer
    Dim idUsuario As Integer

    ''' <summary>
    ''' On the first request the ids come from the query string and are copied into lblIdEmpresa and
    ''' lblIdEventoOperativo; on every request they are then read back from those labels. For
    ''' example, IdEmpresa=5 sets the label to "5", and a later postback restores idEmpresa as 5.
    ''' CInt throws on a non-numeric value.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                Me.idEventoOperativo = CInt(Request.Params("IdEventoOperativo"))
                Me.lblIdEventoOperativo.Text = Me.idEventoOperativo
            End If
        End If
        ' Without this step, postback handlers such as btnVolver_Click would see zero ids, because
        ' page fields are not kept between requests.
        If lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEventoOperativo.Text <> "" Then
            Me.idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dataSet As DsEmpresa
        dataSet = configuracionEmpresa.CargarEmpresa(codigoEmpresa)
        ' Reads the name from the first row, so the company lookup must return at least one row.
        lblNombreEmpresa.Text = dataSet.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fills lblDatosEvento only when the lookup returns a row; otherwise the label keeps its
    ''' previous text.
    ''' </summary>
    Protected Sub ConsultarIdentificadorDeEmpresaPorEvento(ByVal idEventoOperativo As Integer)
        Dim servicioRero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dataSet As DsAnalisisEventoOperativo = servicioRero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        If dataSet.TblAnalisisEventoOperativo.Count > 0 Then
            lblDatosEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEvento")) + ": " + dataSet.TblAnalisisEventoOperativo.Item(0).descripcionEvento
        End If
    End Sub

    Protected Sub btnAgregarAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarAmenaza.Click
        If Page.IsValid Then
            AgregarAmenaza()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the event's risk category, builds a one-row DsAmenaza from the form and the hidden
    ''' ids, and passes it to GuardarAmenazaRero.
    ''' </summary>
    Private Sub AgregarAmenaza()
        Dim servicio As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dataSet As DsAnalisisEventoOperativo = servicio.ConsultarIdentificadoresDeEmpresaAndCategoriaPorEvento(CInt(lblIdEventoOperativo.Text))
        ' With no row, lblIdCategoriaRiesgo keeps its earlier text, and the CInt that reads it
        ' further down depends on that text being numeric.
        If dataSet.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdCategoriaRiesgo.Text = dataSet.TblAnalisisEventoOperativo(0).idCategoriaRiesgo
        End If
        ' The user id comes from the session object, which must already be stored under
        ' WebCambios.DATOS_SESION.
        Dim _mySession As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = _mySession.IdUsuario

        Dim eventoOperativo As String = "True"
        Dim dsAmenazaRERO As DsAmenaza
        dsAmenazaRERO = New DsAmenaza
        dsAmenazaRERO.TblAmenaza.AddTblAmenazaRow(dsAmenazaRERO.TblAmenaza.NewTblAmenazaRow)
        dsAmenazaRERO.TblAmenaza(0).idAmenaza = 0
        dsAmenazaRERO.TblAmenaza(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsAmenazaRERO.TblAmenaza(0).descripcionAmenaza = txtDescripcionAmenaza.Text
        dsAmenazaRERO.TblAmenaza(0).detalleAmenaza = txtDetalleAmenaza.Text
        dsAmenazaRERO.TblAmenaza(0).codigo = txtCodigo.Text
        dsAmenazaRERO.TblAmenaza(0).eventoOperativo = True
        dsAmenazaRERO.TblAmenaza(0).idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        dsAmenazaRERO.TblAmenaza(0).idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
        dsAmenazaRERO.TblAmenaza(0).idUsuario = idUsuario
        ' On success, Add and Cancel are hidden and Back is shown. An ExceptionLogicaNegocio
        ' displays its errors and leaves Add visible. Any other exception is not caught here.
        Try
            servicio.GuardarAmenazaRero(dsAmenazaRERO)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarAmenaza.Visible = False
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarAmenaza.Visible = True
        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Redirects to whatever page address was last stored in Session("paginaVolver").
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionAmenazaAsociadaEvento.aspx?IdEmpresa=" + idEmpresa.ToString() + "&IdEventoOperativo=" + idEventoOperativo.ToString())
    End Sub

    ''' <summary>
    ''' Its result feeds Page.IsValid in btnAgregarAmenaza_Click. For example, with MaxLength 500, a
    ''' 501-character text is rejected and the message is formatted with 500.
    ''' </summary>
    Protected Sub cvDetalleAmenaza_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAmenaza.ServerValidate
        Dim extension As Integer = args.Value.Length
        If extension > txtDetalleAmenaza.MaxLength Then
            args.IsValid = False
            cvDetalleAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalleAmenaza.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub
End Class
