Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EditarArea
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on every request. They only hold values after the label-parsing
    ''' block at the end of Page_Load runs, so handlers that read them rely on that step.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idArea As Int32
    Dim idEstudio As Int32
    Dim idTipoEstudio As Int32
    Dim idPlanMejoramientoAmenaza As Int32
    Dim idAccionTratamiento As Int32
    Dim configuracionFuncionarios As Int32
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            lblIdEstudio.Text = Request("IdEstudio")
            If Not IsNothing(Request.Params("IdArea")) Then
                idArea = Request.Params("IdArea")
                ' The zone list is filtered by idEmpresa, which is still zero here unless set
                ' earlier. The IdEmpresa branch below rebinds the list once the company id is
                ' known.
                CargarComboZona()
                CargarArea(idArea)
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Request("IdEmpresa"))
                CargarComboZona()
            End If
            ' Any study context hides the code box, since the code is only entered outside study,
            ' action or staff-configuration flows. The study type is looked up once and kept in
            ' lblIdTipoEstudio.
            If lblIdEstudio.Text <> "" Then
                idEstudio = CInt(lblIdEstudio.Text)
                ObtenerTipoEstudioPorIdEstudio(lblIdEstudio.Text)
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            If Not IsNothing(Request("IdPlanMejoramientoAmenaza")) Then
                idPlanMejoramientoAmenaza = Request("IdPlanMejoramientoAmenaza")
            End If

            If Not IsNothing(Request("IdAccionTratamiento")) Then
                idAccionTratamiento = Request("IdAccionTratamiento")
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            If Not IsNothing(Request("ConfiguracionFuncionarios")) Then
                configuracionFuncionarios = Request("ConfiguracionFuncionarios")
                lblConfiguracionFuncionarios.Text = configuracionFuncionarios
                lblCodigo.Visible = False
                txtCodigo.Visible = False
            End If

            ' The labels are what carries these ids through postbacks. Request.Params also
            ' searches form, cookie and server variables, while Request(...) does a similar
            ' combined lookup.
            lblIdArea.Text = Request.Params("IdArea")
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdPlanMejoramientoAmenaza.Text = Request("IdPlanMejoramientoAmenaza")
            lblIdAccionTratamiento.Text = Request("IdAccionTratamiento")
            Me.Permisos()
        End If

        ' Rebuilds the fields from the labels on every request, including postbacks. CInt raises
        ' an error if a label holds non-numeric text.
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If lblIdTipoEstudio.Text <> "" Then
            idTipoEstudio = CInt(lblIdTipoEstudio.Text)
        End If
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            idPlanMejoramientoAmenaza = CInt(lblIdPlanMejoramientoAmenaza.Text)
        End If
        If lblIdAccionTratamiento.Text <> "" Then
            idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
        End If
        If lblConfiguracionFuncionarios.Text <> "" Then
            configuracionFuncionarios = CInt(lblConfiguracionFuncionarios.Text)
        End If
    End Sub

    ''' <summary>
    ''' Profile 6 gets both save buttons disabled. Profile 3 may only save inside a study, for
    ''' example lblIdEstudio "12" enables them and "" disables them. Other profiles keep the markup
    ''' defaults.
    ''' </summary>
    Protected Sub Permisos()
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        Select Case datosSesion.IdPerfil
            Case 6
                Me.btnAgregarArea.Enabled = False
                Me.btnAdicionarOtraArea.Enabled = False
            Case 3
                Me.btnAgregarArea.Enabled = (lblIdEstudio.Text <> "")
                Me.btnAdicionarOtraArea.Enabled = (lblIdEstudio.Text <> "")
        End Select
    End Sub

    ''' <summary>
    ''' Reads row 0 of the returned dataset, so the area must exist or indexing fails. Fills the
    ''' form for editing.
    ''' </summary>
    Private Sub CargarArea(ByVal IdArea As Int32)
        Me.rblTipoArea.Visible = True
        Me.rfvTipoArea.Visible = True
        Me.lblTipoAreaNombre.Visible = False
        Dim tblData As DsAreaOrganizacional
        Dim CE As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        tblData = CE.CargarAreaOrganizacional(IdArea)

        If tblData.TblAreaOrganizacional(0).interna = True Then
            Me.rblTipoArea.SelectedValue = "True"
            Me.lblTipoAreaNombre.Visible = False
        Else
            Me.rblTipoArea.SelectedValue = "False"
            Me.lblTipoAreaNombre.Visible = False
        End If

        Me.lblTipoAreaNombre.Visible = True
        Me.txtNombreArea.Text = tblData.TblAreaOrganizacional(0).nombreArea
        Me.txtDescripcionArea.Text = tblData.TblAreaOrganizacional(0).descripcionArea

        ' A stored code is shown read-only so it cannot be changed when editing.
        If Not tblData.TblAreaOrganizacional(0).IscodigoNull Then
            Me.txtCodigo.Text = tblData.TblAreaOrganizacional(0).codigo
            Me.txtCodigo.Enabled = False
        End If

        ' tieneOficinas is compared with the text "True". Once an area has offices, the radio list
        ' is hidden and its validator turned off, so that choice cannot be reverted here.
        ' Otherwise the list is shown and required.
        If tblData.TblAreaOrganizacional(0).tieneOficinas = Boolean.TrueString Then
            Me.lblTieneOficinas.Text = True
            Me.lblTieneOficina.Visible = True
            Me.rblTieneOficinas.Visible = False
            Me.rfvSeleccionTieneOficina.Enabled = False
            Me.rblTieneOficinas.SelectedValue = "True"
        Else
            Me.lblTieneOficinas.Text = False
            Me.lblTieneOficina.Visible = False
            Me.rblTieneOficinas.Visible = True
            Me.rfvSeleccionTieneOficina.Enabled = True
            Me.rblTieneOficinas.SelectedValue = "False"
        End If

    End Sub

    ''' <summary>
    ''' Binds zone names as text and zone ids as values, then adds an empty entry through
    ''' WebCambios.adicionaVacioADropDown.
    ''' </summary>
    Private Sub CargarComboZona()

        Dim Zona As IConfiguracionEmpresa
        Zona = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim tblDataZona As DsZonaGeografica
        tblDataZona = Zona.ConsultarZonas(idEmpresa)

        Me.drpZona.DataSource = tblDataZona
        Me.drpZona.DataTextField = tblDataZona.TblZonaGeografica.nombreZonaColumn.ColumnName
        Me.drpZona.DataValueField = tblDataZona.TblZonaGeografica.idZonaColumn.ColumnName
        Me.drpZona.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpZona)

    End Sub

    Protected Sub btnAgregarArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarArea.Click
        If Me.IsValid Then
            idArea = AgregarArea()
        End If
    End Sub

    ''' <summary>
    ''' Returns the saved area id, or 0 when the business layer rejects the data. The single new row
    ''' is an edit when lblIdArea has a value and an insert (idArea 0) when it is empty.
    ''' </summary>
    Private Function AgregarArea() As Int32
        Dim tblData As DsAreaOrganizacional
        Dim CE As IConfiguracionEmpresa
        Dim idUsuario As Int32
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        idUsuario = datosSesion.IdUsuario
        Dim sEsInterna As String = "True"

        tblData = New DsAreaOrganizacional
        tblData.TblAreaOrganizacional.AddTblAreaOrganizacionalRow(tblData.TblAreaOrganizacional.NewTblAreaOrganizacionalRow())
        ' When editing, only the type and the offices flag are copied. The zone is set only for
        ' new areas, which matches rblTieneOficinas_SelectedIndexChanged showing the zone row only
        ' when lblIdArea is empty.
        If Me.lblIdArea.Text <> "" Then
            tblData.TblAreaOrganizacional(0).idArea = CInt(Me.lblIdArea.Text)
            If Me.rblTipoArea.SelectedValue = "True" Then
                tblData.TblAreaOrganizacional(0).interna = True
            Else
                tblData.TblAreaOrganizacional(0).interna = False
            End If

            If Me.rblTieneOficinas.SelectedValue = "True" Then
                tblData.TblAreaOrganizacional(0).tieneOficinas = True
            ElseIf Me.rblTieneOficinas.SelectedIndex > -1 Then
                If Me.rblTieneOficinas.SelectedValue = sEsInterna Then
                    tblData.TblAreaOrganizacional(0).tieneOficinas = True
                Else
                    tblData.TblAreaOrganizacional(0).tieneOficinas = False
                End If
            End If
        Else
            tblData.TblAreaOrganizacional(0).idArea = 0
            ' The SelectedIndex checks leave a column unset when nothing is selected. The radio
            ' values are compared against the text "True".
            If Me.rblTipoArea.SelectedIndex > -1 Then
                If Me.rblTipoArea.SelectedValue = sEsInterna Then
                    tblData.TblAreaOrganizacional(0).interna = True
                Else
                    tblData.TblAreaOrganizacional(0).interna = False
                End If
            End If
            If Me.rblTieneOficinas.SelectedIndex > -1 Then
                If Me.rblTieneOficinas.SelectedValue = sEsInterna Then
                    tblData.TblAreaOrganizacional(0).tieneOficinas = True
                Else
                    tblData.TblAreaOrganizacional(0).tieneOficinas = False
                    ' Zone applies only to areas without offices. An empty dropdown entry (the
                    ' added blank item) is stored as zone 0.
                    If Me.drpZona.SelectedIndex > -1 Then
                        If Me.drpZona.SelectedValue.Trim <> "" Then
                            tblData.TblAreaOrganizacional(0).idZona = CInt(Me.drpZona.SelectedValue)
                        Else
                            tblData.TblAreaOrganizacional(0).idZona = 0
                        End If
                    End If
                End If
            End If
        End If

        ' Requires lblIdEmpresa to hold a number, so the page must be reached with IdEmpresa.
        tblData.TblAreaOrganizacional(0).idEmpresa = CInt(Me.lblIdEmpresa.Text)
        tblData.TblAreaOrganizacional(0).nombreArea = Me.txtNombreArea.Text
        tblData.TblAreaOrganizacional(0).descripcionArea = Me.txtDescripcionArea.Text
        tblData.TblAreaOrganizacional(0).codigo = Me.txtCodigo.Text

        tblData.TblAreaOrganizacional(0).idUsuario = idUsuario
        CE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Try
            ' Storing the returned id in lblIdArea makes a repeat save update this area instead of
            ' inserting a duplicate. The buttons then switch to the "add another" and "back" pair.
            idArea = CE.GuardarAreaOrganizacional(tblData)
            Me.lblIdArea.Text = idArea
            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnAgregarArea.Visible = False
            Me.btnAdicionarOtraArea.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnVolver.Visible = True
            Return idArea
        Catch exLn As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(exLn)
            Me.btnAgregarArea.Visible = True
            Me.btnAdicionarOtraArea.Visible = False
            Return 0
        End Try
    End Function

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Int32)
        Dim tblData As DsEmpresa
        Dim CE As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        tblData = CE.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = tblData.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Reopens this page without IdArea to get a blank form, keeping the context. The first
    ''' matching context wins: staff configuration, then improvement plan, then study.
    ''' Response.Redirect(url) ends the response by default, so the final redirect runs only when no
    ''' branch matched.
    ''' </summary>
    Protected Sub btnAdicionarOtraArea_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraArea.Click
        If lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("EditarArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&ConfiguracionFuncionarios=" + lblConfiguracionFuncionarios.Text + "&IdEstudio=" + Me.lblIdEstudio.Text)
        ElseIf lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("EditarArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanMejoramientoAmenaza=" + lblIdPlanMejoramientoAmenaza.Text + "&IdAccionTratamiento=" + idAccionTratamiento.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
        ElseIf lblIdEstudio.Text <> "" Then
            Response.Redirect("EditarArea.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
        End If
        Response.Redirect("EditarArea.aspx?IdEmpresa=" + idEmpresa.ToString)
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Depends on another page having stored paginaVolver in session.
        Response.Redirect(Session("paginaVolver"))
    End Sub

    ''' <summary>
    ''' Returns to the area list with the same context. The improvement plan is checked before staff
    ''' configuration here, which is the reverse of the add-another order. The last line again runs
    ''' only when no branch redirected.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblIdPlanMejoramientoAmenaza.Text <> "" Then
            Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdPlanMejoramientoAmenaza=" + lblIdPlanMejoramientoAmenaza.Text + "&IdAccionTratamiento=" + lblIdAccionTratamiento.Text + "&IdEstudio=" + Me.lblIdEstudio.Text)
        ElseIf lblConfiguracionFuncionarios.Text <> "" Then
            Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" + idEmpresa.ToString + "&ConfiguracionFuncionarios=" + lblConfiguracionFuncionarios.Text + "&IdEstudio=" + Me.lblIdEstudio.Text)
        ElseIf lblIdEstudio.Text <> "" Then
            Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
        End If
        Response.Redirect("ListarAreasOrganizacionales.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdEstudio=" + Me.lblIdEstudio.Text)
    End Sub

    ''' <summary>
    ''' Checks the description length against the text box MaxLength and fills the message with that
    ''' limit, for example "{0}" becomes 500 when MaxLength is 500.
    ''' </summary>
    Protected Sub cvDescripcionArea_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcionArea.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtDescripcionArea.MaxLength)
        Me.cvDescripcionArea.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtDescripcionArea.MaxLength)
    End Sub

    ''' <summary>
    ''' Reads row 0 of the study, so the id must exist. Keeping the type in a label lets Page_Load
    ''' restore idTipoEstudio on postbacks.
    ''' </summary>
    Private Sub ObtenerTipoEstudioPorIdEstudio(ByVal idEstudio As System.Int32)
        Dim tblData As DsEstudio
        Dim SE As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        tblData = SE.CargarEstudio(idEstudio)
        Me.lblIdTipoEstudio.Text = tblData.TblEstudio(0).idTipoEstudio
    End Sub

    ''' <summary>
    ''' "True" hides the zone row and its required validator. "False" shows them only for a new
    ''' area, because AgregarArea ignores the zone when editing.
    ''' </summary>
    Protected Sub rblTieneOficinas_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles rblTieneOficinas.SelectedIndexChanged
        If CType(Me.rblTieneOficinas.SelectedValue, [Boolean]) Then
            Me.trZona.Visible = False
            Me.rfvSeleccionZona.Enabled = False
        Else
            If Me.lblIdArea.Text = "" Then
                Me.trZona.Visible = True
                Me.rfvSeleccionZona.Enabled = True
            End If
        End If
    End Sub
End Class
