Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

''' <summary>
''' Lets a user create or edit an impacted asset for a company, and optionally ties the page to a
''' threat study. On the first request, Page_Load copies the query string ids into hidden labels and
''' loads the asset and company name. On every request it reads the ids back from those labels and
''' then applies role-based button rules. Both the add and save buttons build a one-row
''' DsActivoImpactado and send it through the configuration service. The other buttons redirect to
''' this page or to the asset list, carrying the same ids.
''' </summary>
Public Class EditarActivo
    Inherits BasePage

#Region "Variables globales"
    ''' <summary>
    ''' Fields lose their values between requests, so Page_Load restores them from the label texts
    ''' each time.
    ''' </summary>
    Private idEmpresa, idActivo, idEstudioAmenaza As Integer
#End Region

#Region "Constructor y métodos privados"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Se oculta el objeto para mostrar errores de base de datos
        ucErroresLN.Visible = False
        'Cuando es la primera vez que se ingresa a la página
        If Not IsPostBack Then

            ' A missing parameter comes back as Nothing, and VB treats Nothing = "" as True, so
            ' Guardar shows only for an existing asset and Agregar shows otherwise.
            btnGuardar.Visible = Not Request.Params("IdActivo") = ""
            btnAgregarActivo.Visible = Not btnGuardar.Visible

            If Not IsNothing(Request.Params("IdActivo")) Then

                idActivo = Request.Params("IdActivo")
                Me.CargarActivo(idActivo)
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                Me.CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
            End If

            lblIdActivo.Text = Request.Params("IdActivo")
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")
            ' IdEstudio is HTML-encoded here; the redirects later re-encode this label text for
            ' the URL.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

        End If
        ' This runs on postbacks too: the labels keep the ids in view state, so the handlers can
        ' use idEmpresa and idEstudioAmenaza.
        If Not lblIdActivo.Text = "" Then
            idActivo = lblIdActivo.Text
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If Not lblIdEstudioAmenaza.Text = "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
        Permisos(lblIdEstudioAmenaza.Text <> "")
    End Sub

    Private Sub Permisos(ByVal Modulo As String)
        Dim ds As Sesion
        ds = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 disables every action button; profile 3 enables them only when an IdEstudio
        ' was supplied, for example an empty IdEstudio leaves all four disabled.
        Select Case ds.IdPerfil
            Case 13
                If Not Modulo = "" Then

                End If
            Case 6
                btnAdicionarOtroActivo.Enabled = False
                btnAgregarActivo.Enabled = False
                btnCancelar.Enabled = False
                btnGuardar.Enabled = False
            Case 3
                btnAdicionarOtroActivo.Enabled = Not lblIdEstudio.Text = ""
                btnAgregarActivo.Enabled = Not lblIdEstudio.Text = ""
                btnCancelar.Enabled = Not lblIdEstudio.Text = ""
                btnGuardar.Enabled = Not lblIdEstudio.Text = ""

            Case Else
        End Select


    End Sub
    Private Sub CargarActivo(ByVal idActivo As Integer)

        'Definimos el DataSet del Activo Impactado
        Dim DSActivo As DsActivoImpactado

        'Cargamos la configuración de un Activo por medio del IdActivo
        Dim LNConfEleSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' Only the first row is read, so the asset id must exist or indexing row 0 fails.
        DSActivo = LNConfEleSGR.CargarActivo(idActivo)

        'Asignamos los valores obtenidos por la carga del activo

        txtDescripcionActivo.Text = DSActivo.TblActivoImpactado(0).descripcionActivo
        txtValor.Text = DSActivo.TblActivoImpactado(0).valorActivo

    End Sub

    ''' <summary>
    ''' Serves both the add and save buttons; the only difference is whether lblIdActivo carries an
    ''' id.
    ''' </summary>
    Protected Sub btnAgregarActivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarActivo.Click, btnGuardar.Click
        ' Page.IsValid includes the two server validators below, so an over-long description or a
        ' bad decimal stops the save here.
        If (Not Page.IsValid) Then
            Return
        End If
        'Instanciamos el data set correspondiente al activo
        Dim dsActivo As DsActivoImpactado
        dsActivo = New DsActivoImpactado()
        'Adicionamos una fila
        dsActivo.TblActivoImpactado.AddTblActivoImpactadoRow(dsActivo.TblActivoImpactado.NewTblActivoImpactadoRow())
        If Not lblIdActivo.Text = "" Then
            dsActivo.TblActivoImpactado(0).idActivo = lblIdActivo.Text
        Else
            ' An empty label is sent as id 0.
            dsActivo.TblActivoImpactado(0).idActivo = 0
        End If
        dsActivo.TblActivoImpactado(0).idEmpresa = lblIdEmpresa.Text
        dsActivo.TblActivoImpactado(0).descripcionActivo = txtDescripcionActivo.Text
        ' Label and text values are converted implicitly to the row's column types; cvValorActivo
        ' has already checked that the value text is a valid decimal.
        dsActivo.TblActivoImpactado(0).valorActivo = txtValor.Text

        Dim LNElementoSGR As IConfiguracionElementoSGR
        LNElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try


            ' On success, the add button is replaced by "add another" and "back", and cancel is
            ' hidden.
            LNElementoSGR.GuardarActivo(dsActivo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True

            btnAgregarActivo.Visible = False
            btnAdicionarOtroActivo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarActivo.Visible = True
            btnAdicionarOtroActivo.Visible = False
            btnVolver.Visible = True
        End Try

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim LNConfEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsConfEmpresa As DsEmpresa
        dsConfEmpresa = LNConfEmp.CargarEmpresa(IdEmpresa)
        ' Row 0 must exist, so the company id from the query string has to match a stored company.
        lblNombreEmpresa.Text = dsConfEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub btnAdicionarOtroActivo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroActivo.Click
        ' Response.Redirect ends the response by default, so the fallback redirect below runs only
        ' when no threat study id (or "0") is present.
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("EditarActivo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Server.UrlEncode(lblIdEstudio.Text))
        End If
        Response.Redirect("EditarActivo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Server.UrlEncode(lblIdEstudio.Text))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL another page stored in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblIdEstudioAmenaza.Text <> "" AndAlso lblIdEstudioAmenaza.Text <> "0" Then
            Response.Redirect("ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & Server.UrlEncode(lblIdEstudio.Text))
        End If
        Response.Redirect("ListarActivosImpactados.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Server.UrlEncode(lblIdEstudio.Text))

    End Sub

    Protected Sub cvDescripcionActivo_ServerValidate(ByVal source As System.Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionActivo.ServerValidate

        ' Checks the entered length against the text box's MaxLength.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionActivo.MaxLength)
        ' The message is set whether or not validation fails; it is shown only when IsValid is
        ' False.
        cvDescripcionActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionActivo.MaxLength)

    End Sub

    Protected Sub cvValorActivo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvValorActivo.ServerValidate
        args.IsValid = WebCambios.DecimalEsValido(args.Value)
        ' The rejected input is HTML-encoded before it goes into the error message.
        cvValorActivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValorNoValido"), Server.HtmlEncode(txtValor.Text))
    End Sub


#End Region


End Class
