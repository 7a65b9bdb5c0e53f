Imports Com.Alvozo.LogicaNegocio

Public Class EditarFrecuenciaEjecucionControl
    Inherits BasePage

    ''' <summary>
    ''' The four id fields are not kept between requests, so Page_Load rebuilds them from the hidden
    ''' labels on every request, postbacks included, and they stay 0 when their label is empty.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudioAmenaza As Integer
    Private idEstudioEscenario As Integer
    Private idFrecuenciaAplicacion As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        btnVolver.Visible = True

        ' Query-string values are copied into labels only on the first request, and the labels
        ' then carry them across postbacks.
        If Not IsPostBack Then

            ' IdEstudio is kept HTML-encoded, so btnVolver_Click decodes it before URL-encoding it
            ' again for the return link.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            If Not IsNothing(Request.Params("IdFrecuenciaAplicacion")) Then

                lblIdFrecuenciaAplicacion.Text = Request("IdFrecuenciaAplicacion")
                ' CInt throws on a non-numeric IdFrecuenciaAplicacion, so a bad query string fails
                ' the first load rather than showing an empty form.
                idFrecuenciaAplicacion = CInt(lblIdFrecuenciaAplicacion.Text)
                CargarFrecuenciaAplicacion(idFrecuenciaAplicacion)
            End If

            If Not IsNothing(Request("IdEmpresa")) Then

                lblIdEmpresa.Text = Request("IdEmpresa")

            End If

            ' When a threat-study id is given, the company comes from that study's first row and
            ' replaces any IdEmpresa from the query string.
            If Not IsNothing(Request("IdEstudioAmenaza")) Then

                lblIdEstudioAmenaza.Text = Request("IdEstudioAmenaza")
                lblIdEstudioEscenario.Text = Request("IdEstudioEscenario")
                lblIdEmpresa.Text = ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(lblIdEstudioAmenaza.Text)

            End If

            ' The label text is converted to Integer implicitly, so the first load needs either
            ' IdEmpresa or IdEstudioAmenaza to be present.
            CargarNombreEmpresa(lblIdEmpresa.Text)

            Permisos()

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)

        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)

        End If
        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = CType(lblIdEstudioEscenario.Text, Integer)

        End If
        If lblIdFrecuenciaAplicacion.Text <> "" Then
            idFrecuenciaAplicacion = CType(lblIdFrecuenciaAplicacion.Text, Integer)

        End If
    End Sub

    ''' <summary>
    ''' Buttons start enabled, so profiles not listed here, and ConsultorTecnico, keep full access.
    ''' AdministradorSeguridad gets a read-only page. ConsultorRiesgos can save or cancel only when
    ''' IdEstudio was supplied.
    ''' </summary>
    Private Sub Permisos()
        Dim l_Sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Select Case l_Sesion.IdPerfil

            Case CType(Enumeraciones.Perfil.ConsultorTecnico, Integer)

            Case CType(Enumeraciones.Perfil.AdministradorSeguridad, Integer)

                btnAgregar.Enabled = False
                btnCancelar.Enabled = False

            Case CType(Enumeraciones.Perfil.ConsultorRiesgos, Integer)

                btnAgregar.Enabled = lblIdEstudio.Text <> ""
                btnCancelar.Enabled = lblIdEstudio.Text <> ""

        End Select
    End Sub

#Region "Métodos"

    ''' <summary>
    ''' The string label text passed in is converted to Integer. Besides returning the company id,
    ''' this method writes it into lblIdEmpresa itself, so Page_Load's own assignment stores the
    ''' same value again.
    ''' </summary>
    Public Function ConsultarIdentificadorAmenazaPorIdEstudioAmenaza(ByVal IdEstudioAmenaza As Integer) As Object


        Dim EstudioAmenaza As DsEstudioAmenaza
        Dim interfaz As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        interfaz = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
        Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)

        EstudioAmenaza = interfaz.ConsultarEstudioAmenazaPoridEstudioAmenaza(IdEstudioAmenaza)
        ' Only the first row is read, and an empty result table throws here.
        Me.lblIdEmpresa.Text = EstudioAmenaza.TblEstudioAmenaza.Item(0).idEmpresa

        Return Me.lblIdEmpresa.Text

    End Function


    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim interfaz As Configuracion.IConfiguracionEmpresa
        Dim empresa As DsEmpresa

        interfaz = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), _
                         Configuracion.IConfiguracionEmpresa)

        empresa = interfaz.CargarEmpresa(IdEmpresa)

        ' The label shows the name from the first returned row.
        Me.lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim dsFrecuenciaAplicacionControl As New DsFrecuenciaAplicacionControl

        ' The service is sent a dataset with exactly one new row, which is then filled by index 0.
        dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl.AddTblFrecuenciaAplicacionControlRow(dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl.NewTblFrecuenciaAplicacionControlRow())

        If lblIdFrecuenciaAplicacion.Text <> "" Then
            dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion = CType(lblIdFrecuenciaAplicacion.Text, Integer)
        Else
            ' A 0 id marks a frequency that was never loaded from the service, as opposed to the
            ' id of an existing record.
            dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion = 0
        End If

        ' Saving needs a numeric company id in the label; an empty label makes this conversion
        ' throw.
        dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl(0).idEmpresa = CType(lblIdEmpresa.Text, Integer)
        dsFrecuenciaAplicacionControl.TblFrecuenciaAplicacionControl(0).nombreFrecuencia = txtNombreFrecuenciaAplicacion.Text

        Dim interfaz As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        interfaz = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
        Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        Try
            interfaz.GuardarFrecuenciaAplicacion(dsFrecuenciaAplicacionControl)
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' After a successful save, Agregar and Cancelar are hidden, so the same row can't be
            ' resubmitted and only the return button stays.
            btnCancelar.Visible = False
            btnAgregar.Visible = False

        Catch e1 As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(e1)
        End Try

    End Sub

    Private Sub CargarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer)

        Dim interfaz As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro
        Dim frecuencia As DsFrecuenciaAplicacionControl

        interfaz = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro), _
                         Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaCuatro)

        frecuencia = interfaz.CargarFrecuenciaAplicacion(idFrecuenciaAplicacion)

        txtNombreFrecuenciaAplicacion.Text = frecuencia.TblFrecuenciaAplicacionControl(0).nombreFrecuencia
        ' The label takes the id stored in the loaded row, and that id is what a later save sends
        ' back.
        lblIdFrecuenciaAplicacion.Text = frecuencia.TblFrecuenciaAplicacionControl(0).idFrecuenciaAplicacion

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' Response.Redirect without an endResponse argument ends the response. When a threat study
        ' is set, the link back with the study and scenario ids is the only one used, and the
        ' company-based redirect below is reached only otherwise.
        If lblIdEstudioAmenaza.Text <> "" Then
            Response.Redirect("ListarFrecuenciaEjecucionControl.aspx" _
            & "?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEstudioEscenario=" & idEstudioEscenario & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))

        End If
        Response.Redirect("ListarFrecuenciaEjecucionControl.aspx" _
        & "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))

    End Sub


    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' The return page is whatever URL another page stored in the session under "paginaVolver".
        Response.Redirect(CType(Session("paginaVolver"), String))

    End Sub

#End Region

End Class
