''' <summary>
''' Lets the user add a risk type to a company. On first load it reads the company, threat-study and
''' study ids from the query string, shows the company name, and stores the ids HTML-encoded in
''' labels. Every request then refills the integer fields from those labels. Saving builds a one-row
''' dataset and hands it to the configuration service. Success swaps the buttons to offer adding
''' another type or going back, while a business-logic exception is shown in the error control.
''' </summary>
Public Class EditarTipoRiesgo
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idActivo As Integer
    Dim idEstudioAmenaza As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request so errors from an earlier postback do not stay on
        ' screen.
        ucErroresLN.Visible = False
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If

            If (Not IsNothing(Request.Params("IdEstudioAmenaza"))) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
            End If

            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))
            lblIdEmpresa.Text = Server.HtmlEncode(Request("IdEmpresa"))
            lblIdEstudioAmenaza.Text = Server.HtmlEncode(Request("IdEstudioAmenaza"))

        End If

        ' Runs on postbacks too, because the integer fields start at 0 on every request; an empty
        ' label leaves the field at 0.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdEstudioAmenaza.Text <> "" Then idEstudioAmenaza = lblIdEstudioAmenaza.Text
    End Sub

    Protected Sub btnAgregarTipo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarTipo.Click
        If (Not Page.IsValid) Then Exit Sub
        'Se realiza el llamado al servicio correspodiente, y enviando una tabla 
        Dim ConfiguracionElementoServicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsTipoRiesgo As New Com.Alvozo.LogicaNegocio.DsTipoRiesgo
        ' Adds the single new row first so that index 0 exists for the assignments below.
        dsTipoRiesgo.TblTipoRiesgo.AddTblTipoRiesgoRow(dsTipoRiesgo.TblTipoRiesgo.NewTblTipoRiesgoRow())
        dsTipoRiesgo.TblTipoRiesgo(0).idTipoRiesgo = 0
        ' The company id comes from the label text, converted implicitly to the row's column type.
        dsTipoRiesgo.TblTipoRiesgo(0).idEmpresa = lblIdEmpresa.Text
        dsTipoRiesgo.TblTipoRiesgo(0).descripcionTipo = txtDescripcionTipo.Text

        ConfiguracionElementoServicio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            ConfiguracionElementoServicio.GuardarTipoRiesgo(dsTipoRiesgo)
            'Mensaje de Exito
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a save, adding again and cancelling are replaced by "add another" and "back"
            ' so the same type is not submitted twice.
            btnAgregarTipo.Visible = False
            btnAdicionarOtroTipo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarTipo.Visible = True
            btnAdicionarOtroTipo.Visible = False
        End Try
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaCargar As Integer)
        Dim ConfiguracionEmpresaServicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        ConfiguracionEmpresaServicio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim Empresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        Empresa = ConfiguracionEmpresaServicio.CargarEmpresa(idEmpresaCargar)
        ' Expects the service to return at least one company row and reads its name from the
        ' first.
        lblNombreEmpresa.Text = Empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub btnAdicionarOtroTipo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroTipo.Click
        ' Reloading this page with the same ids is not a postback, so it shows an empty form for
        ' the same company and study.
        Response.Redirect("EditarTipoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The return target is whatever URL is held in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("../SistemaGestionRiesgos/DocumentarAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub cvDescripcionTipo_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionTipo.ServerValidate
        ' Checks the length on the server against the text box's MaxLength; the message is set on
        ' every call and formatted with that maximum.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionTipo.MaxLength)
        cvDescripcionTipo.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionTipo.MaxLength)
    End Sub
End Class
