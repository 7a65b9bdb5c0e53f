Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lets a user edit or create a risk model for a company, with a name, a description and a code. On
''' first load it reads IdModeloRiesgo, IdEmpresa and IdCategoria from the request, fills the form
''' and the company name through services from LocalizadorServicios, and writes the ids into labels.
''' On every request the integer fields are refilled from those labels, so the labels carry the ids
''' across postbacks. Saving builds a one-row DsModRiesgo from the labels and text boxes, passes it
''' to GuardarModeloRiesgo, and then switches which buttons are shown depending on success or a
''' business-logic exception. The navigation buttons redirect back to this page, to the model list,
''' or to a URL kept in session.
''' </summary>
Public Class EditarModeloRiesgo
    Inherits BasePage

    '''<summary>
    '''Control lblIdCategoria.
    '''</summary>
    Protected WithEvents lblIdCategoria As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdEmpresa.
    '''</summary>
    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblIdModRiesgo.
    '''</summary>
    Protected WithEvents lblIdModRiesgo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblRuta.
    '''</summary>
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNomEmpresa.
    '''</summary>
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreEmpresa.
    '''</summary>
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblPaso.
    '''</summary>
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblMantenimientoModRiesgo.
    '''</summary>
    Protected WithEvents lblMantenimientoModRiesgo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control ucErroresLN.
    '''</summary>
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio

    '''<summary>
    '''Control lblExito.
    '''</summary>
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control lblNombreModelo.
    '''</summary>
    Protected WithEvents lblNombreModelo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control txtNombreModelo.
    '''</summary>
    Protected WithEvents txtNombreModelo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control rfvNombreModelo.
    '''</summary>
    Protected WithEvents rfvNombreModelo As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Control lblDescripcionModelo.
    '''</summary>
    Protected WithEvents lblDescripcionModelo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control txtDescripcionModelo.
    '''</summary>
    Protected WithEvents txtDescripcionModelo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control rfvDescripcionModelo.
    '''</summary>
    Protected WithEvents rfvDescripcionModelo As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''Control cvDescripcionModelo.
    '''</summary>
    Protected WithEvents cvDescripcionModelo As Global.System.Web.UI.WebControls.CustomValidator

    '''<summary>
    '''Control lblCodigo.
    '''</summary>
    Protected WithEvents lblCodigo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control txtCodigo.
    '''</summary>
    Protected WithEvents txtCodigo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''Control btnAgregarModelo.
    '''</summary>
    Protected WithEvents btnAgregarModelo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnAdicionarOtroModelo.
    '''</summary>
    Protected WithEvents btnAdicionarOtroModelo As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnCancelar.
    '''</summary>
    Protected WithEvents btnCancelar As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''Control btnVolver.
    '''</summary>
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These reset to 0 on each request, and Page_Load refills them from the id labels before any
    ''' click handler runs; the redirect handlers depend on that.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idCategoria As Int32
    Dim idModeloRiesgo As Int32

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on each request so errors from an earlier save do not carry over; AgregarModelo
        ' shows it again only when saving fails.
        ucErroresLN.Visible = False
        If Not (IsPostBack) Then
            If Not IsNothing(Request.Params("IdModeloRiesgo")) Then
                ' The request string is converted implicitly to Int32.
                idModeloRiesgo = Request.Params("IdModeloRiesgo")
                Me.CargarModeloRiesgoPorIdModelo(idModeloRiesgo)
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request.Params("IdCategoria")) Then
                idCategoria = Request.Params("IdCategoria")
            End If
            ' Written even when a parameter was absent, so a missing id becomes "0" rather than an
            ' empty label; for example, a request with only IdEmpresa=12 leaves lblIdModRiesgo and
            ' lblIdCategoria at "0".
            lblIdEmpresa.Text = idEmpresa
            lblIdCategoria.Text = idCategoria
            lblIdModRiesgo.Text = idModeloRiesgo
            ' Applied only on first load; the Enabled state then stays with the buttons across
            ' postbacks.
            Permisos()
        End If
        ' Runs on every request, postbacks included, restoring the ids the labels carried; an
        ' empty label leaves the field at 0.
        If Not (lblIdCategoria.Text = "") Then
            idCategoria = lblIdCategoria.Text
        End If
        If Not (lblIdEmpresa.Text = "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If Not (lblIdModRiesgo.Text = "") Then
            idModeloRiesgo = lblIdModRiesgo.Text
        End If
    End Sub

    Private Sub Permisos()
        ' Reads the session object stored under WebCambios.DATOS_SESION; profiles 3 and 6 get the
        ' save, add-another and cancel buttons disabled, and every other profile keeps them as the
        ' markup sets them.
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        Select Case datosSesion.IdPerfil
            Case 3, 6
                btnAgregarModelo.Enabled = False
                btnAdicionarOtroModelo.Enabled = False
                btnCancelar.Enabled = False
        End Select
    End Sub

    Private Function obtenerDatosEmpresa(ByVal idEstudio As Integer)
        Dim logicaEstudio As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio = logicaEstudio.CargarEstudio(idEstudio)
        lblIdEmpresa.Text = estudio.TblEstudio(0).idEmpresa
        Return lblIdEmpresa.Text
    End Function

    Private Sub CargarModeloRiesgoPorIdModelo(ByVal idModelo As Int32)
        Dim logica As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' Only the first row of TblModRiesgo is read; name and description are assigned directly,
        ' while codigo is first checked with IscodigoNull.
        Dim dsModeloRiesgo As DsModRiesgo = logica.CargarModeloRiesgoPorIdModelo(idModelo)
        txtNombreModelo.Text = dsModeloRiesgo.TblModRiesgo(0).nombreModalidad
        txtDescripcionModelo.Text = dsModeloRiesgo.TblModRiesgo(0).descripcionModalidad
        ' Any exception while reading the code is caught and ignored, leaving txtCodigo with the
        ' value it already had.
        Try
            If Not dsModeloRiesgo.TblModRiesgo(0).IscodigoNull Then
                txtCodigo.Text = dsModeloRiesgo.TblModRiesgo(0).codigo
            End If
        Catch ex As Exception

        End Try
    End Sub

    Protected Sub btnAgregarModelo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarModelo.Click
        ' Page.IsValid covers the required-field validators and cvDescripcionModelo, so a
        ' description longer than MaxLength never reaches AgregarModelo.
        If Page.IsValid Then
            AgregarModelo()
        End If
    End Sub

    Private Sub AgregarModelo()
        Dim dsModeloRiesgoAdicionar As New DsModRiesgo
        ' A fresh dataset with one new row; every later assignment targets row 0 of that table.
        dsModeloRiesgoAdicionar.TblModRiesgo.AddTblModRiesgoRow(dsModeloRiesgoAdicionar.TblModRiesgo.NewTblModRiesgoRow)
        ' Because Page_Load writes "0" when no IdModeloRiesgo was given, the label normally holds
        ' "0" rather than being empty in that case, and both branches then send 0 to the service.
        If Not (lblIdModRiesgo.Text = "") Then
            dsModeloRiesgoAdicionar.TblModRiesgo(0).idModRiesgo = lblIdModRiesgo.Text
        Else
            dsModeloRiesgoAdicionar.TblModRiesgo(0).idModRiesgo = 0
        End If
        ' Label and text box strings are converted implicitly to the row's column types.
        dsModeloRiesgoAdicionar.TblModRiesgo(0).idEmpresa = lblIdEmpresa.Text
        dsModeloRiesgoAdicionar.TblModRiesgo(0).nombreModalidad = txtNombreModelo.Text
        dsModeloRiesgoAdicionar.TblModRiesgo(0).descripcionModalidad = txtDescripcionModelo.Text
        dsModeloRiesgoAdicionar.TblModRiesgo(0).codigo = txtCodigo.Text

        Dim logica As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            ' On success the save and cancel buttons are hidden and add-another and back are
            ' shown, so the filled form is no longer offered for saving.
            logica.GuardarModeloRiesgo(dsModeloRiesgoAdicionar)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregarModelo.Visible = False
            btnAdicionarOtroModelo.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregarModelo.Visible = True
            btnAdicionarOtroModelo.Visible = False
        End Try
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaBuscar As Int32)
        Dim logica As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = logica.CargarEmpresa(idEmpresaBuscar)
        ' The company name comes from the first row of tblEmpresa.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub btnAdicionarOtroModelo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroModelo.Click
        ' Response.Redirect(url) ends the response, so when a non-zero category is present the
        ' second redirect is never reached; for example, IdEmpresa 12 with category "0" goes to
        ' EditarModeloRiesgo.aspx?IdEmpresa=12, and with category 4 to
        ' EditarModeloRiesgo.aspx?IdEmpresa=12&IdCategoria=4.
        If Not (lblIdCategoria.Text = "") AndAlso Not (lblIdCategoria.Text = "0") Then
            Response.Redirect("EditarModeloRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdCategoria=" & idCategoria)
        End If
        Response.Redirect("EditarModeloRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to the URL kept in the session key paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Follows the same category rule as btnAdicionarOtroModelo_Click but sends the user to
        ' ListarModelosRiesgo.aspx.
        If Not (lblIdCategoria.Text = "") AndAlso Not (lblIdCategoria.Text = "0") Then
            Response.Redirect("ListarModelosRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdCategoria=" & idCategoria)
        End If
        Response.Redirect("ListarModelosRiesgo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub cvDescripcionModelo_ServerValidate(source As Object, args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionModelo.ServerValidate
        ' args.Value is the description being validated; with MaxLength 500, a 501-character value
        ' fails and the message becomes the lblMaximoCaracter resource formatted with 500.
        Dim intLongitudValor As Integer = args.Value.Length
        If intLongitudValor > txtDescripcionModelo.MaxLength Then
            args.IsValid = False
            cvDescripcionModelo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionModelo.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub
End Class
