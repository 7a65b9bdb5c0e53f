Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Page for creating or editing one threat (amenaza) of a company, optionally tied to a study
''' category; the ids it works with come from the query string on first load and are kept in hidden
''' labels afterwards.
''' </summary>
Public Class EditarAmenaza
    Inherits BasePage

    ''' <summary>
    ''' These fields are filled again on each request, because a new page instance serves every
    ''' postback; the labels read at the end of Page_Load carry the ids between requests.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idAmenaza As Integer
    Dim idEstudio As Integer
    Dim idEstudioCategoria As Integer
    Dim idCategoria As Integer
    Dim idUsuario As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden on every request and shown again only when saving fails in
        ' AgregarAmenaza.
        ucErroresLN.Visible = False
        If (Not IsPostBack) Then

            ' With IdAmenaza the form is filled from the stored threat; without it lblIdAmenaza
            ' stays empty and AgregarAmenaza sends id 0.
            If (Not IsNothing(Request.Params("IdAmenaza"))) Then
                idAmenaza = CInt(Request.Params("IdAmenaza"))
                CargarAmenaza(idAmenaza)

            End If

            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If

            ' The study-category path replaces any IdEmpresa from the query string: the category
            ' lookup fills lblIdEstudio, that study id gives lblIdEmpresa, and only then is the
            ' company name loaded, so these calls must stay in this order.
            If (Not IsNothing(Request.Params("IdEstudioCategoria"))) Then
                idEstudioCategoria = CInt(Request.Params("IdEstudioCategoria"))
                lblIdEstudioCategoria.Text = idEstudioCategoria

                'cargar el estudio y la categoria
                ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(idEstudioCategoria)
                idEstudio = CInt(lblIdEstudio.Text)
                idCategoria = CInt(lblIdCategoriaRiesgo.Text)


                'cargar la empresa
                ObteneridEmpresaPorIdEstudio(idEstudio)
                idEmpresa = CInt(lblIdEmpresa.Text)
                CargarNombreEmpresa(idEmpresa)

                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            ' This sets lblIdEstudio from the query string even after the category lookup above
            ' has filled it, and Permisos runs after this line, so it sees the query-string value.
            lblIdEstudio.Text = Request("idEstudio")

            lblIdAmenaza.Text = Request.Params("IdAmenaza")
            ' The chosen company id is kept here; AgregarAmenaza reads it, and CInt fails if the
            ' label is empty.
            lblIdEmpresa.Text = idEmpresa

            'validaciones de permisos de menu
            Permisos()

        End If

        ' Labels keep their text across postbacks, so the ids are restored from them here on both
        ' first loads and postbacks.
        If lblIdAmenaza.Text <> "" Then
            idAmenaza = lblIdAmenaza.Text
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = lblIdEstudioCategoria.Text
        End If

    End Sub

    ''' <summary>
    ''' Profile 6 disables the three action buttons, and profile 3 enables them only when
    ''' lblIdEstudio holds a value; any other profile keeps the buttons as the markup sets them.
    ''' </summary>
    Protected Sub Permisos()
        Dim Datos As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case Datos.IdPerfil
            Case 6 ' reportes
                btnAdicionarOtraAmenaza.Enabled = False
                btnAgregarAmenaza.Enabled = False
                btnCancelar.Enabled = False

            Case 3
                ' el registro debe estar stockeado
                btnAdicionarOtraAmenaza.Enabled = Not lblIdEstudio.Text = ""
                btnAgregarAmenaza.Enabled = Not lblIdEstudio.Text = ""
                btnCancelar.Enabled = Not lblIdEstudio.Text = ""
        End Select

    End Sub

    ''' <summary>
    ''' Only the first row is read. The description and detail are read before the Try, so a missing
    ''' row throws there, while any failure in the event or code part is swallowed and leaves those
    ''' controls unchanged.
    ''' </summary>
    Private Sub CargarAmenaza(ByVal IdAmenaza As Integer)
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsAmenaza As DsAmenaza = ConfiguracionElementoSGR.CargarAmenaza(IdAmenaza)
        txtDescripcionAmenaza.Text = dsAmenaza.TblAmenaza(0).descripcionAmenaza
        txtDetalleAmenaza.Text = dsAmenaza.TblAmenaza(0).detalleAmenaza
        txtDetalleAmenaza.Wrap = True
        Try

            ' False maps to list value 0 and true to 1, the same mapping AgregarAmenaza reverses
            ' when saving.
            If dsAmenaza.TblAmenaza(0).eventoOperativo = False Then
                rblEvento.SelectedValue = 0
            Else
                rblEvento.SelectedValue = 1
            End If
            If Not dsAmenaza.TblAmenaza(0).IscodigoNull Then
                txtCodigo.Text = dsAmenaza.TblAmenaza(0).codigo
            End If

        Catch ex As Exception

        End Try

    End Sub

    Protected Sub btnAgregarAmenaza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarAmenaza.Click
        If Page.IsValid Then
            AgregarAmenaza()
        End If

    End Sub

    ''' <summary>
    ''' Builds a one-row DsAmenaza from the form, with id 0 when no threat was loaded, fills audit
    ''' data and hands it to GuardarAmenaza.
    ''' </summary>
    Private Sub AgregarAmenaza()


        Dim Datos As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = Datos.IdUsuario
        Dim estado As String = ("True")
        Dim ConfiguracionElementoSGR As IConfiguracionElementoSGR

        Dim dsAmenaza As New DsAmenaza

        dsAmenaza.TblAmenaza.AddTblAmenazaRow(dsAmenaza.TblAmenaza.NewTblAmenazaRow)


        If lblIdAmenaza.Text <> "" Then
            dsAmenaza.TblAmenaza(0).idAmenaza = CInt(lblIdAmenaza.Text)
        Else
            dsAmenaza.TblAmenaza(0).idAmenaza = 0
        End If

        dsAmenaza.TblAmenaza(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsAmenaza.TblAmenaza(0).descripcionAmenaza = txtDescripcionAmenaza.Text
        dsAmenaza.TblAmenaza(0).detalleAmenaza = txtDetalleAmenaza.Text
        ' The code is copied even when Page_Load hid txtCodigo on the study-category path.
        dsAmenaza.TblAmenaza(0).codigo = txtCodigo.Text

        ' With no option selected, the threat is saved as not operational, the same as choosing
        ' value 0.
        If rblEvento.SelectedIndex > -1 Then
            If rblEvento.SelectedValue = 1 Then
                dsAmenaza.TblAmenaza(0).eventoOperativo = True
            Else
                dsAmenaza.TblAmenaza(0).eventoOperativo = False
            End If
        Else
            dsAmenaza.TblAmenaza(0).eventoOperativo = False
        End If

        dsAmenaza.TblAmenaza(0).idUsuario = idUsuario

        ConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Try
            ' The audit data is filled before the save. On success the save buttons are swapped
            ' for "add another" and "back". Only ExceptionLogicaNegocio is caught and shown, so
            ' other exceptions propagate.
            WebCambios.LlenarDatosAuditoria(dsAmenaza)
            ConfiguracionElementoSGR.GuardarAmenaza(dsAmenaza)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnAgregarAmenaza.Visible = False
            btnAdicionarOtraAmenaza.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarAmenaza.Visible = True
            btnAdicionarOtraAmenaza.Visible = False
        End Try

    End Sub

    ''' <summary>
    ''' Reads the name from the first row returned for the company id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim IConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = IConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Writes the study and risk category ids into labels that Page_Load converts with CInt right
    ''' after this call; for example, a row with idEstudio 12 and idCategoriaRiesgo 4 leaves "12"
    ''' and "4".
    ''' </summary>
    Public Sub ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(ByVal idEstudioCategoria As Integer)
        Dim ISistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos
        ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio = ISistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(idEstudioCategoria)
        lblIdEstudio.Text = dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idEstudio
        lblIdCategoriaRiesgo.Text = dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo
    End Sub

    ''' <summary>
    ''' Puts the owning company of the study into lblIdEmpresa, which Page_Load then reads.
    ''' </summary>
    Private Sub ObteneridEmpresaPorIdEstudio(ByVal idEstudio As Integer)
        Dim ISistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = ISistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = dsEstudio.TblEstudio(0).idEmpresa


    End Sub

    ''' <summary>
    ''' Response.Redirect with only a URL ends the response, so when a category is present the
    ''' second redirect is not reached; otherwise the page reopens with just the company and study.
    ''' </summary>
    Protected Sub btnAdicionarOtraAmenaza_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtraAmenaza.Click
        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            Response.Redirect("EditarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria _
            & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("EditarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL the session holds under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Same branching as btnAdicionarOtraAmenaza_Click, but it returns to the threat list and keeps
    ''' the category when one is set.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblIdEstudioCategoria.Text <> "" Then
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria _
            & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Validity depends on the detail length compared with the text box MaxLength, and the message
    ''' is formatted with that MaxLength so the user sees the limit.
    ''' </summary>
    Protected Sub cvDetalleAmenaza_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAmenaza.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalleAmenaza.MaxLength)
        cvDetalleAmenaza.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtDetalleAmenaza.MaxLength)
    End Sub

End Class
