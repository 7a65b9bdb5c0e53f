Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports ZalsaNex.WebCambios
Public Class EditarCorreo
    Inherits BasePage


#Region "Enumerados"

    ''' <summary>
    ''' These fields are not kept between requests; Page_Load fills them from the query string on
    ''' the first request and afterwards rebuilds them from the hidden labels, so on every postback
    ''' they are set before any click handler runs.
    ''' </summary>
    Private idEmpresa As Integer
    Private idCargo As Integer
    Private idCorreo As Integer
    Private idFuncionario As Integer
    Private configuracionFuncionarios As Integer


#End Region

#Region "Ciclo de vida de la pagina"
    ''' <summary>
    ''' The message control and the modify button are hidden on every request, so the modify button
    ''' shows only on the response right after a successful save.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Definir muestra de elementos
        ucErroresLN.Visible = False
        'Ocultar boton modificar
        btnModificar.Visible = False
        ' Query-string values are read only on the first request; CInt throws if one of them is
        ' not numeric.
        If Not IsPostBack Then

            'Guardar el id del estudio
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If

            If Not IsNothing(Request("IdFuncionario")) Then
                idFuncionario = CInt(Request("IdFuncionario"))
                lblIdFuncionario.Text = idFuncionario
                CargarFuncionario(idFuncionario)
            End If

            ' When a mail id is given, the official is found from that mail and replaces any
            ' IdFuncionario from the query string, so the save uses the mail's owner.
            If Not IsNothing(Request("IdCorreo")) Then
                idCorreo = CInt(Request("IdCorreo"))
                CargarCorreo(idCorreo)
                'Consultar datos Funcionario
                lblIdFuncionario.Text = CargarNombreFuncionario(idCorreo)
            End If

            ' When a parameter is missing, its field stays 0 and the label gets "0", not an empty
            ' string; with no IdCorreo, the label holds "0" and a save sends id 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdCorreo.Text = idCorreo

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = CInt(Request("ConfiguracionFuncionarios"))
                lblConfiguracionFuncionarios.Text = Request("ConfiguracionFuncionarios")
            End If

            ' Button states are set only on the first request and then kept by view state across
            ' postbacks.
            Permisos()
        End If
        If lblIdEmpresa.Text <> "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        If lblIdCorreo.Text <> "" Then idCorreo = CInt(lblIdCorreo.Text)
        If lblIdFuncionario.Text <> "" Then idFuncionario = CInt(lblIdFuncionario.Text)
        If lblConfiguracionFuncionarios.Text <> "" Then configuracionFuncionarios = CInt(lblConfiguracionFuncionarios.Text)
    End Sub


    Protected Sub Permisos()
        ' The session must hold a Sesion object under this key; DirectCast throws for any other
        ' type.
        Dim UsuarioWeb As Sesion = DirectCast(Session(WebCambios.DATOS_SESION), Sesion)

        ' For any other profile the buttons keep the state set in the markup; for the auditor the
        ' buttons work only when a study id came in.
        Select Case UsuarioWeb.IdPerfil
            Case 6 'Auditado
                btnAceptar.Enabled = False
                btnModificar.Enabled = False
                btnCancelar.Enabled = False
                Exit Select
            Case 3 'Auditor
                btnAceptar.Enabled = (lblIdEstudio.Text <> "")
                btnModificar.Enabled = (lblIdEstudio.Text <> "")
                btnCancelar.Enabled = (lblIdEstudio.Text <> "")
                Exit Select
        End Select
    End Sub
#End Region

#Region "Funciones privadas"

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)


        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa

        ds = servicioEmpresa.CargarEmpresa(IdEmpresa)

        ' Only the first returned row is read, so an empty result throws instead of leaving the
        ' name blank.
        lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub


    Private Sub CargarFuncionario(ByVal IdFuncionario As Integer)


        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsFuncionario

        ds = servicioEmpresa.ConsultarFuncionario(IdFuncionario)

        lblNombreFunc.Text = ds.TblFuncionario(0).nombreFuncionario

    End Sub


    ''' <summary>
    ''' Fills both official labels from the mail's first row and returns the id parsed back from the
    ''' label, so the caller's assignment rewrites the same value.
    ''' </summary>
    Private Function CargarNombreFuncionario(ByVal IdCorreo As Integer) As Integer


        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsFuncionario

        ds = servicioEmpresa.ObtenerNombreFuncionarioPorIdCorreo(IdCorreo)

        lblNombreFunc.Text = ds.TblFuncionario(0).nombreFuncionario
        lblIdFuncionario.Text = ds.TblFuncionario(0).idFuncionario


        Return CInt(lblIdFuncionario.Text)
    End Function

    Private Sub CargarCorreo(ByVal IdCorreo As Integer)


        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsCorreo

        ds = servicioEmpresa.ConsultarCorreoPorIdCorreo(IdCorreo)

        txtCorreo.Text = ds.TblCorreo(0).direccionCorreo

    End Sub

#End Region

#Region "Eventos"

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAceptar.Click

        Dim servicioEmpresa As IConfiguracionEmpresa
        Dim dsCorreo As New DsCorreo

        ' A one-row dataset carries the mail to the service; with an empty mail label, id 0 is
        ' sent.
        dsCorreo.TblCorreo.AddTblCorreoRow(dsCorreo.TblCorreo.NewTblCorreoRow())

        If (lblIdCorreo.Text <> "") Then
            dsCorreo.TblCorreo(0).idCorreo = CInt(lblIdCorreo.Text)
        Else
            dsCorreo.TblCorreo(0).idCorreo = 0
        End If
        ' Needs a numeric official id in the label; an empty label makes CInt throw.
        dsCorreo.TblCorreo(0).idFuncionario = CInt(lblIdFuncionario.Text)
        dsCorreo.TblCorreo(0).direccionCorreo = txtCorreo.Text

        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Try
            ' The id returned by the service is kept in the label, so on the next postback
            ' Page_Load loads it into idCorreo and the modify button reopens this page for that
            ' mail.
            lblIdCorreo.Text = servicioEmpresa.GuardarCorreo(dsCorreo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnAceptar.Visible = False
            btnCancelar.Visible = False
            btnModificar.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAceptar.Visible = True
            btnVolver.Visible = False
            btnCancelar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblConfiguracionFuncionarios.Text <> "" Then
            ' Response.Redirect with a single argument ends the response, so the second redirect
            ' below runs only when no configuration value was kept.
            Response.Redirect("EditarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("EditarFuncionario.aspx?IdEmpresa=" & idEmpresa & "&IdFuncionario=" & idFuncionario & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        If lblConfiguracionFuncionarios.Text <> "" Then
            ' The page reloads itself with the current mail id, which sends the official's id to
            ' Page_Load again through the mail lookup.
            Response.Redirect("EditarCorreo.aspx?IdEmpresa=" & idEmpresa & "&IdCorreo=" & idCorreo & "&ConfiguracionFuncionarios=" & lblConfiguracionFuncionarios.Text & "&IdEstudio=" & lblIdEstudio.Text)
        End If
        Response.Redirect("EditarCorreo.aspx?IdEmpresa=" & idEmpresa & "&IdCorreo=" & idCorreo & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The target page comes from the session value "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub
#End Region

End Class
