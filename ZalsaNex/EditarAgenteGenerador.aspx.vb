Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.AccesoDatos.DsAgenteGeneradorTableAdapters

Partial Public Class EditarAgenteGenerador
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idAgente As Integer
    Dim idEstudioAmenaza As Integer

    ''' <summary>
    ''' Runs on every request; the query string is read into the labels only on the first request,
    ''' and the fields are then re-derived from the labels on every request.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' These three controls are hidden on each request and shown again only by CargarAgente or
        ' by a successful save in AgregarAgente.
        btnAdicionarOtroAgente.Visible = False
        btnSegmentos.Visible = False
        ucErroresLN.Visible = False
        If (Not IsPostBack) Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(Request("IdEmpresa"))
            End If
            ' An IdAgente in the query string means an existing agent is edited; without it the
            ' form starts empty and a save creates a new agent.
            If Not IsNothing(Request.Params("IdAgente")) Then
                lblIdAgente.Text = Request("IdAgente")
                CargarAgente(Request("IdAgente"))
            End If
            ' When the agent is opened from a threat study, the code field is neither shown nor
            ' editable.
            If Not IsNothing(Request.Params("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request("IdEstudioAmenaza")
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If
            ' This must be set before Permisos, because the general-user profile enables the
            ' buttons only when this label is not empty.
            lblIdEstudio.Text = Request("IdEstudio")
            Permisos()

        End If
        ' Re-read on every request, including postbacks, because the page posts back to the same
        ' URL with the same query string.
        lblIdEmpresa.Text = Request("IdEmpresa")
        lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")
        ' Empty labels are skipped because the implicit string-to-Integer conversion would fail on
        ' ""; for example, "12" becomes 12.
        If Not lblIdAgente.Text = "" Then
            idAgente = lblIdAgente.Text()
        End If
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text()
        End If
        If Not lblIdEstudioAmenaza.Text = "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text()
        End If
        ' The returned collection is discarded; the call matters only for adding btnSegmentos to
        ' the inherited list for the read-only profile.
        habilitarControles()
    End Sub


    Private Sub Permisos()
        Dim oSesion As Sesion = Session(WebCambios.DATOS_SESION)
        ' Administrador keeps every button enabled; any profile not listed here leaves the buttons
        ' as they are.
        Select Case oSesion.IdPerfil
            Case ZalsaNex.Sesion.PerfilesSistema.Administrador
            Case ZalsaNex.Sesion.PerfilesSistema.ProveedorReadOnly
                btnAceptar.Enabled = False
                btnAdicionarOtroAgente.Enabled = False
                btnCancelar.Enabled = False
            Case ZalsaNex.Sesion.PerfilesSistema.UsuarioGeneral
                btnAceptar.Enabled = Not lblIdEstudio.Text = ""
                btnAdicionarOtroAgente.Enabled = Not lblIdEstudio.Text = ""
                btnCancelar.Enabled = Not lblIdEstudio.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Adds btnSegmentos to the inherited ControlesExcluidosReadOnly collection only for the
    ''' read-only profile, then returns that collection.
    ''' </summary>
    Public Function habilitarControles()
        Dim oSesion As Sesion = Session(WebCambios.DATOS_SESION)
        If (oSesion.IdPerfil = ZalsaNex.Sesion.PerfilesSistema.ProveedorReadOnly) Then
            ControlesExcluidosReadOnly.Add(btnSegmentos)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim oConfiguracionEmpresa As IConfiguracionEmpresa
        Dim oDsEmpresa As DsEmpresa

        oConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        oDsEmpresa = oConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads the first row without checking, so an IdEmpresa with no matching company throws
        ' here.
        lblNombreE.Text = oDsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    Private Sub CargarAgente(ByVal IdAgente As Integer)
        ' Segment navigation is offered only once the agent exists, either loaded here or just
        ' saved.
        btnSegmentos.Visible = True
        Dim oDsAgente As DsAgenteGenerador
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR
        oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        oDsAgente = oConfiguracionElementoSGR.CargarAgente(IdAgente)
        txtAgente.Text = oDsAgente.TblAgenteGenerador(0).nombreAgente
        rbtnTipoAgente.SelectedValue = oDsAgente.TblAgenteGenerador(0).interno
        ' Null description or code columns are shown as empty text, because reading a null typed
        ' column directly would throw.
        If (oDsAgente.TblAgenteGenerador(0).IsdescripcionAgenteNull) Then
            txtDescripcionAgente.Text = ""
        End If
        If Not oDsAgente.TblAgenteGenerador(0).IsdescripcionAgenteNull Then
            txtDescripcionAgente.Text = oDsAgente.TblAgenteGenerador(0).descripcionAgente
        End If
        If (oDsAgente.TblAgenteGenerador(0).IscodigoNull) Then
            txtCodigo.Text = ""
        End If
        If Not oDsAgente.TblAgenteGenerador(0).IscodigoNull Then
            txtCodigo.Text = oDsAgente.TblAgenteGenerador(0).codigo
        End If

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Page.IsValid Then
            AgregarAgente()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row dataset from the form. Id 0 marks a new agent; otherwise the id from the
    ''' query string updates that agent.
    ''' </summary>
    Private Sub AgregarAgente()
        Dim oDsAgente As New DsAgenteGenerador()
        oDsAgente.TblAgenteGenerador.AddTblAgenteGeneradorRow(oDsAgente.TblAgenteGenerador.NewTblAgenteGeneradorRow())
        lblIdEmpresa.Text = Request("IdEmpresa")
        lblIdAgente.Text = Request.Params("IdAgente")
        If Not lblIdAgente.Text = "" Then
            oDsAgente.TblAgenteGenerador(0).idAgente = lblIdAgente.Text
        Else : oDsAgente.TblAgenteGenerador(0).idAgente = 0
        End If
        oDsAgente.TblAgenteGenerador(0).idEmpresa = lblIdEmpresa.Text
        oDsAgente.TblAgenteGenerador(0).nombreAgente = txtAgente.Text
        oDsAgente.TblAgenteGenerador(0).descripcionAgente = txtDescripcionAgente.Text
        oDsAgente.TblAgenteGenerador(0).interno = rbtnTipoAgente.SelectedValue
        oDsAgente.TblAgenteGenerador(0).codigo = txtCodigo.Text
        Dim oConfiguracionElementoSGR As IConfiguracionElementoSGR
        oConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Try
            WebCambios.LlenarDatosAuditoria(oDsAgente)
            ' GuardarAgente returns the agent's id; storing it in the label lets a later Segments
            ' click, which reads the label, use a newly created agent.
            lblIdAgente.Text = oConfiguracionElementoSGR.GuardarAgente(oDsAgente)
            idAgente = lblIdAgente.Text
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            ' After a save, only return, add another agent and segments are offered, so the same
            ' form is not submitted twice.
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAceptar.Visible = False
            btnAdicionarOtroAgente.Visible = True
            btnSegmentos.Visible = True
        Catch exp As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exp)
        End Try
    End Sub

    Protected Sub cvDetalleAgente_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalleAgente.ServerValidate
        ' Checks the description length against the text box's MaxLength, and formats the error
        ' message with that limit.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDescripcionAgente.MaxLength)
        cvDetalleAgente.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDescripcionAgente.MaxLength)
    End Sub

    Protected Sub btnAdicionarOtroAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionarOtroAgente.Click
        ' IdAgente is left out on purpose, so the page reopens as an empty form for a new agent in
        ' the same company and study.
        Response.Redirect("EditarAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' A study threat id of "" or "0" counts as absent. Response.Redirect(String) ends the
        ' response, so when this branch runs the redirect after it is never reached.
        If Not lblIdEstudioAmenaza.Text = "" AndAlso Not lblIdEstudioAmenaza.Text = "0" Then
            Response.Redirect("ListarAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("ListarAgenteGenerador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever URL another page stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnSegmentos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSegmentos.Click
        ' Takes the id from the label, which holds the query-string id or the id returned by the
        ' last save.
        idAgente = lblIdAgente.Text()
        If Not lblIdEstudioAmenaza.Text = "" AndAlso Not lblIdEstudioAmenaza.Text = "0" Then
            Response.Redirect("ListarSegmentos.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("ListarSegmentos.aspx?IdAgente=" & idAgente & "&IdEmpresa=" & idEmpresa & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

End Class
