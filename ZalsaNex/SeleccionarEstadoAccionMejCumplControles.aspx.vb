Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class SeleccionarEstadoAccionMejCumplControles
    Inherits BasePage

    ''' <summary>
    ''' These ids live only for one request, so Page_Load copies them into labels on first load and
    ''' reads them back on every postback; a missing query parameter leaves the id at 0.
    ''' </summary>
    Private idEstudio As Integer
    Private idAccionTratamiento As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer

    ''' <summary>
    ''' On first load the state dropdown is bound before the action is loaded, because
    ''' CargarAccionTratamiento selects the saved state and that item must already be in the list.
    ''' On every request the ids are then restored from the labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on each request; only a failed save in btnGuardar_Click
        ' turns it on again.
        Me.ucErroresLN.Visible = False

        If Not (Me.IsPostBack) Then

            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request reads the query string (among other sources), and the string is
                ' converted implicitly to Integer, so a non-numeric value throws here.
                idEmpresa = Request("IdEmpresa")

                ConsultarEstadosRecomendacion(idEmpresa)

                CargarNombreEmpresa(idEmpresa)

            End If

            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")

                Me.lblIdplanuditoria.Text = idPlanAuditoria

            End If

            If Not IsNothing(Request("IdAccionTratamiento")) Then

                idAccionTratamiento = Request("IdAccionTratamiento")

                ' The returned plan id is kept so btnVolver_Click can go back to the right plan.
                idPlanMejoramientoAmenaza = CargarAccionTratamiento(idAccionTratamiento)

                ObtenerAmenazaPorIdAccionTratamiento(idAccionTratamiento)

            End If

            ' Labels keep their text in view state, which lets postbacks recover the ids.
            ' idEstudio is not read from the request, so it is written as 0 here.
            lblIdEstudio.Text = idEstudio
            lblIdAccionTratamiento.Text = idAccionTratamiento
            lblIdPlanMejoramientoAmenaza.Text = idPlanMejoramientoAmenaza
            lblIdEmpresa.Text = idEmpresa

        End If

        ' This runs on postbacks too, and Load comes before control events, so handlers such as
        ' drpEstadosAT_SelectedIndexChanged and btnVolver_Click see the restored ids.
        If Not lblIdEstudio.Text = "" Then
            idEstudio = CType(lblIdEstudio.Text, Integer)
        End If

        If Not lblIdAccionTratamiento.Text = "" Then
            idAccionTratamiento = lblIdAccionTratamiento.Text
        End If
        If Not lblIdPlanMejoramientoAmenaza.Text = "" Then
            idPlanMejoramientoAmenaza = lblIdPlanMejoramientoAmenaza.Text
        End If

        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

        If Not lblIdplanuditoria.Text = "" Then
            idPlanAuditoria = CType(lblIdplanuditoria.Text, Integer)
        End If

        ' The heading is rebuilt on every request from the resource text and the stored action id.
        lblAccionTratamiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) & ":  " & lblIdAccionTratamiento.Text

    End Sub

    ''' <summary>
    ''' Only the first row is read, so the company id must match an existing company.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The list comes from the company's configured states. The empty entry added after binding
    ''' stands for "no state": it is saved as 0 and ignored by the change handler.
    ''' </summary>
    Private Sub ConsultarEstadosRecomendacion(ByVal idEmpresa As Integer)

        Dim configuracionSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsEstadoRecomendacion As DsEstadoRecomendacion = configuracionSGR.ConsultarEstadoRecomendacion(idEmpresa)

        Me.drpEstadosAT.DataSource = dsEstadoRecomendacion
        Me.drpEstadosAT.DataTextField = dsEstadoRecomendacion.TblEstadoRecomendacion.EstadoRecomendacionColumn.ColumnName
        Me.drpEstadosAT.DataValueField = dsEstadoRecomendacion.TblEstadoRecomendacion.idEstadoAccionColumn.ColumnName
        Me.drpEstadosAT.DataBind()
        WebCambios.adicionaVacioADropDown(Me.drpEstadosAT)

    End Sub

    ''' <summary>
    ''' Fills the description, detail and comment boxes from the first row of the follow-up query
    ''' and preselects the saved state. It returns the row's improvement-plan id.
    ''' </summary>
    Private Function CargarAccionTratamiento(ByVal idAccionTratamiento As Integer) As Integer

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim configuracionSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsAccionTratamiento As DsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)

        Me.txtDescripcion.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        Me.txtDetalle.Text = dsAccionTratamiento.TblAccionTratamiento(0).detalleAccion

        If Not dsAccionTratamiento.TblAccionTratamiento(0).comentario = "" Then
            Me.txtComentario.Text = dsAccionTratamiento.TblAccionTratamiento(0).comentario

        Else
            Me.txtComentario.Text = ""
        End If


        ' A state id of 0 means none was saved, so the empty entry is selected instead.
        If Not dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = 0 Then

            Me.drpEstadosAT.SelectedValue = dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion

            Dim dsEstadoRecomendacion As DsEstadoRecomendacion = configuracionSGR.ConsultarEstadoRecomedacionPorIdEstadoAccion(dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion)
            Dim valorRecomendacion As Integer = dsEstadoRecomendacion.TblEstadoRecomendacion(0).valorRecomendacion

            ' Example: if the saved state's valorRecomendacion is 5, the dropdown is disabled and
            ' only the comment can still be edited and saved.
            If (valorRecomendacion = 5) Then

                Me.drpEstadosAT.Enabled = False

            End If

        Else
            Me.drpEstadosAT.SelectedValue = ""

        End If

        Return dsAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza

    End Function


    ''' <summary>
    ''' The result comes from WebCambios.NumeroCaracteresEsValido, given the comment length and the
    ''' box's MaxLength. The message is formatted with that limit each time, e.g. MaxLength 500 puts
    ''' 500 in the text.
    ''' </summary>
    Protected Sub cvComentario_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvComentario.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, Me.txtComentario.MaxLength)
        Me.cvComentario.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), Me.txtComentario.MaxLength)
    End Sub

    ''' <summary>
    ''' Sends a new one-row dataset carrying only the action id, comment and state. On success it
    ''' swaps Guardar/Cancelar for Modificar/Volver.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        If Not Me.Page.IsValid Then
            Return
        End If

        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAccionTratamiento As New DsAccionTratamiento

        ' The row has to be added before TblAccionTratamiento(0) can be indexed.
        dsAccionTratamiento.TblAccionTratamiento.AddTblAccionTratamientoRow(dsAccionTratamiento.TblAccionTratamiento.NewTblAccionTratamientoRow())
        dsAccionTratamiento.TblAccionTratamiento(0).idAccionTratamiento = lblIdAccionTratamiento.Text
        dsAccionTratamiento.TblAccionTratamiento(0).comentario = txtComentario.Text

        ' If nothing is selected (index -1), idEstadoAccion is not assigned and keeps the row's
        ' default.
        If Me.drpEstadosAT.SelectedIndex > -1 Then
            If Not Me.drpEstadosAT.SelectedValue.Trim() = "" Then
                dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = Me.drpEstadosAT.SelectedValue
            Else
                dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion = 0
            End If
        End If

        Try
            sistemaGestionRiesgosEtapaCuatro.GuardarComentarioYEstadoAT(dsAccionTratamiento)

            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnCancelar.Visible = True
        End Try

    End Sub

    ''' <summary>
    ''' Loads the action again, this time through CargarAccionTratamiento, only to build the threat
    ''' caption from its id and description.
    ''' </summary>
    Private Sub ObtenerAmenazaPorIdAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim DsAccionTratamiento As DsAccionTratamiento = sistemaGestionRiesgosEtapaCuatro.CargarAccionTratamiento(idAccionTratamiento)

        lblAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & " " & DsAccionTratamiento.TblAccionTratamiento(0).idAmenaza & ": " & DsAccionTratamiento.TblAccionTratamiento(0).descripcionAmenaza
    End Sub

    ''' <summary>
    ''' A state whose valorRecomendacion is 5 deletes any motive linked to the action and stays on
    ''' the page. Any other state leaves for the motive selection page; e.g. choosing a state with
    ''' value 3 redirects there with the action, company and chosen state, and text typed in the
    ''' comment box is not carried along.
    ''' </summary>
    Protected Sub drpEstadosAT_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpEstadosAT.SelectedIndexChanged

        If (Me.drpEstadosAT.SelectedValue = "") Then
            Return
        End If

        ' CInt cannot get an empty string here because of the early return above.
        Dim idEstadoAccionSeleccionado As Integer = CInt(Me.drpEstadosAT.SelectedValue)

        Dim configuracionSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsEstadoRecomendacion As DsEstadoRecomendacion = configuracionSGR.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccionSeleccionado)

        Dim valorRecomendacion As Integer = dsEstadoRecomendacion.TblEstadoRecomendacion(0).valorRecomendacion

        If (valorRecomendacion = 5) Then

            'Eliminación es preciso. Es que cuando se hace el cambio de 4 a 5, se elimina el registro de motivo estado accion por si eligió algún motivo y se cambió de opción
            Dim sistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
            ' idAccionTratamiento was restored from its label in Page_Load, which runs before this
            ' handler.
            sistemaGestionRiesgosEtapaCuatro.EliminarRelacionConMotivoEstadoRecomendacion(idAccionTratamiento)

        Else
            Response.Redirect("SelMotivoEstadoAccionCumplControles.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEmpresa=" & idEmpresa & "&IdEstadoAccion=" & idEstadoAccionSeleccionado)
        End If

    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click

        ' Reloads the page with a GET so the first-load path runs again: saved values are re-read
        ' and the buttons go back to their markup defaults.
        Response.Redirect("SeleccionarEstadoAccionMejCumplControles.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click

        ' Goes back to whatever URL is stored in session under paginaVolver.
        Response.Redirect(CType(Session("paginaVolver"), String))

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' idPlanMejoramientoAmenaza comes from the action row read on first load and kept in its
        ' label.
        Response.Redirect("EjecutarPlanSeguimientoCumplControles.aspx?IdPlanMejoramientoAmenaza=" & idPlanMejoramientoAmenaza & "&IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)

    End Sub

End Class
