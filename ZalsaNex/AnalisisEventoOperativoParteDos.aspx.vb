Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class AnalisisEventoOperativoParteDos
    Inherits BasePage

    ''' <summary>
    ''' Sent in the redirect query strings. It stays 0 when lblIdEmpresa is empty.
    ''' </summary>
    Private idEmpresa As Integer
    ''' <summary>
    ''' Set from lblIdEventoOperativo on every request and used by the three redirect handlers. It
    ''' stays 0 when the label is empty.
    ''' </summary>
    Private idEventoOperativo As Integer
    ''' <summary>
    ''' Written by ConsultarSiProcesoTieneEstudio. It decides which query the agent and asset
    ''' loaders run.
    ''' </summary>
    Private tieneEstudio As Boolean

    ''' <summary>
    ''' On the first request this reads the query string and fills the page. On every request it
    ''' then restores the id fields from the labels, so click handlers that run after Load can use
    ''' them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden at the start of each request, so an error list shows only on the request whose
        ' save failed.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                ' The query-string value is converted to Integer when passed. Text that is not
                ' numeric raises a conversion error here.
                CargarNombreEmpresa(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                ' CargarDatosAmenaza must run before CargarAnalisisEvento because it fills
                ' lblIdAmenaza, which the agent and asset queries read when a study exists.
                CargarDatosAmenaza(Request.Params("IdEventoOperativo"))
                CargarAnalisisEvento(Request.Params("IdEventoOperativo"))
                lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
                ' Runs after the data loads so InactivarControles has the final say on the
                ' controls. Enabled lives in view state, so the disabled state lasts across
                ' postbacks.
                ConsultarDatosEvento(lblIdEventoOperativo.Text)
            End If
        End If
        If lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Expects the company query to return at least one row; it reads row 0 without checking.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Builds the event caption as "&lt;resource text&gt;: id-description". A null inactivo is
    ''' treated as active; only a stored True disables editing.
    ''' </summary>
    Protected Sub ConsultarDatosEvento(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventoOperativo As DsEventoOperativo = rero.ConsultarIdentificadorAndNombreEvento(idEventoOperativo)
        lblDatosEvento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEvento")) & ": " & dsEventoOperativo.TblEventoOperativo(0).idEventoOperativo & "-" & dsEventoOperativo.TblEventoOperativo(0).descripcionEvento
        lblDatosEvento.Visible = True
        If Not dsEventoOperativo.TblEventoOperativo(0).IsinactivoNull Then
            If dsEventoOperativo.TblEventoOperativo(0).inactivo Then
                InactivarControles()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns off every control that could change the third-party answer or the agent and asset
    ''' links, leaving the page read-only.
    ''' </summary>
    Protected Sub InactivarControles()
        btnGuardar.Enabled = False
        rblTerceros.Enabled = False
        txtTerceros.Enabled = False
        btnSeleccionActivos.Enabled = False
        btnSeleccionAgentes.Enabled = False
        btnGuardarActivo.Enabled = False
        btnGuardarAgente.Enabled = False
        btnGuardar.Enabled = False
    End Sub

    ''' <summary>
    ''' Loads the three parts of the analysis: the third-party answer, then the agents, then the
    ''' assets. Each loader queries the service on its own.
    ''' </summary>
    Protected Sub CargarAnalisisEvento(ByVal idEventoOperativo As Integer)
        CargarIntervencionTerceros(idEventoOperativo)
        CargarAgentesRelacionadosConEvento(idEventoOperativo)
        CargarActivosRelacionadosConEvento(idEventoOperativo)
    End Sub

    ''' <summary>
    ''' If the query returns no row, the radio list and text box keep their markup defaults. A null
    ''' flag leaves the radio list unselected, and a null description clears the text box.
    ''' </summary>
    Protected Sub CargarIntervencionTerceros(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsEventoOperativo As DsEventoOperativo = rero.ConsultarIntervencionDeTercerosEnEvento(idEventoOperativo)
        If dsEventoOperativo.TblEventoOperativo.Count > 0 Then
            If Not dsEventoOperativo.TblEventoOperativo(0).IsintervencionTercerosNull Then
                If dsEventoOperativo.TblEventoOperativo(0).intervencionTerceros Then
                    rblTerceros.SelectedValue = "Si"
                Else
                    rblTerceros.SelectedValue = "No"
                End If
            End If
            If Not dsEventoOperativo.TblEventoOperativo(0).IsdescripcionIntervencionNull Then
                txtTerceros.Text = dsEventoOperativo.TblEventoOperativo(0).descripcionIntervencion
            Else
                txtTerceros.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the process linked to the event, then asks whether that process has a study. If no
    ''' analysis row comes back, idProcesoEmpresa stays 0 and the study query runs with 0. When a
    ''' study is found, its id goes into lblIdEstudio and its caption into lblDatosEstudio. The
    ''' agent and asset queries read those values.
    ''' </summary>
    Public Function ConsultarSiProcesoTieneEstudio(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisisOPT As DsAnalisisEventoOperativo = rero.ConsultarProcesoRelacionadaConEvento(idEventoOperativo)
        Dim idProcesoEmpresa As Integer
        If dsAnalisisOPT.TblAnalisisEventoOperativo.Count > 0 Then
            idProcesoEmpresa = dsAnalisisOPT.TblAnalisisEventoOperativo(0).idProcesoEmpresa
        End If

        Dim dsEstudio As DsEstudio = rero.ConsultarSiProcesoTieneEstudioSgr(idProcesoEmpresa)
        If dsEstudio.TblEstudio.Count > 0 Then
            tieneEstudio = True
            lblIdEstudio.Text = dsEstudio.TblEstudio(0).idEstudio
            lblDatosEstudio.Text = String.Format((GetGlobalResourceObject("Idioma", "lblEstudio"))) & " " & dsEstudio.TblEstudio(0).idEstudio & "-" & dsEstudio.TblEstudio(0).nombreEstudio
            lblDatosEstudio.Visible = True
        Else
            tieneEstudio = False
        End If
        Return tieneEstudio
    End Function

    ''' <summary>
    ''' Fills lblIdAmenaza only when an analysis row exists. Otherwise the label keeps its previous
    ''' text, which the study-based agent and asset queries then receive.
    ''' </summary>
    Protected Sub CargarDatosAmenaza(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisisEventoOperativo As DsAnalisisEventoOperativo = rero.ConsultarAmenazaRelacionadaConEvento(idEventoOperativo)
        If dsAnalisisEventoOperativo.TblAnalisisEventoOperativo.Count > 0 Then
            lblDatosAmenaza.Text = String.Format((GetGlobalResourceObject("Idioma", "lblAmenaza"))) & ": " & dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza & "-" & dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).descripcionAmenaza
            lblDatosAmenaza.Visible = True
            lblIdAmenaza.Text = dsAnalisisEventoOperativo.TblAnalisisEventoOperativo(0).idAmenaza
        End If
    End Sub

    ''' <summary>
    ''' With a study, the query is narrowed by the event's threat and the study. In that branch the
    ''' save button appears only when rows exist, and the select button only when none do. Without a
    ''' study, the select button is shown in both cases. An empty result hides the grid and shows a
    ''' resource message instead.
    ''' </summary>
    Protected Sub CargarAgentesRelacionadosConEvento(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativo)
        Dim dsEventoAgente As DsEventoAgente
        If tieneEstudio Then
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, idEventoOperativo)
            ' Reads Tables(0), so the returned dataset is expected to hold at least one table even
            ' when it has no rows.
            If dsEventoAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblNoAgente.Text = String.Format((GetGlobalResourceObject("Idioma", "lblNoEventoAgentesAmenaza")))
                lblNoAgente.Visible = True
                btnSeleccionAgentes.Visible = True
            Else
                gvListaAgentes.DataSource = dsEventoAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
                btnGuardarAgente.Visible = True
            End If
        Else
            dsEventoAgente = rero.ConsultarAgentesRelacionadosConEvento(idEventoOperativo)
            If dsEventoAgente.Tables(0).Rows.Count <= 0 Then
                gvListaAgentes.Visible = False
                lblNoAgente.Text = String.Format((GetGlobalResourceObject("Idioma", "lblNoEventoAgentes")))
                lblNoAgente.Visible = True
                btnSeleccionAgentes.Visible = True
            Else
                gvListaAgentes.DataSource = dsEventoAgente
                gvListaAgentes.DataBind()
                gvListaAgentes.Visible = True
                lblNoAgente.Visible = False
                btnSeleccionAgentes.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same branching as CargarAgentesRelacionadosConEvento, applied to assets. It reruns the study
    ''' lookup, which rewrites tieneEstudio and the study labels with the same values.
    ''' </summary>
    Protected Sub CargarActivosRelacionadosConEvento(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        tieneEstudio = ConsultarSiProcesoTieneEstudio(idEventoOperativo)
        Dim dsEventoActivo As DsEventoActivo
        If tieneEstudio Then
            dsEventoActivo = rero.ConsultarActivosRelacionadosConAmenazaAndEvento(lblIdAmenaza.Text, lblIdEstudio.Text, idEventoOperativo)
            If dsEventoActivo.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblNoActivo.Text = String.Format((GetGlobalResourceObject("Idioma", "lblNoEventoAgentes")))
                lblNoActivo.Visible = True
                btnSeleccionActivos.Visible = True
            Else
                gvListaActivos.DataSource = dsEventoActivo
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblNoActivo.Visible = False
                btnGuardarActivo.Visible = True
            End If
        Else
            dsEventoActivo = rero.ConsultarActivosRelacionadosConEvento(idEventoOperativo)
            If dsEventoActivo.Tables(0).Rows.Count <= 0 Then
                gvListaActivos.Visible = False
                lblNoActivo.Text = String.Format((GetGlobalResourceObject("Idioma", "lblNoEventoAgentes")))
                lblNoActivo.Visible = True
                btnSeleccionActivos.Visible = True
            Else
                gvListaActivos.DataSource = dsEventoActivo
                gvListaActivos.DataBind()
                gvListaActivos.Visible = True
                lblNoActivo.Visible = False
                btnSeleccionActivos.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the submitted text length against the text box's MaxLength. For example, with
    ''' MaxLength 500, a 501-character entry fails and the limit 500 is passed as the format
    ''' argument of the message. Exactly 500 passes.
    ''' </summary>
    Protected Sub cvDescripcion_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDescripcion.ServerValidate
        Dim longitudTexto As Integer
        longitudTexto = args.Value.Length()
        If longitudTexto > txtTerceros.MaxLength Then
            args.IsValid = False
            cvDescripcion.Text = String.Format((GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtTerceros.MaxLength)
        Else
            args.IsValid = True
        End If
    End Sub

    ''' <summary>
    ''' Saves only when every validator on the page, including cvDescripcion, has passed.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        If Me.Page.IsValid Then
            AgregarIntervencionTerceros()
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row DsEventoOperativo from the form and sends it to the service. Any selection
    ''' other than "Si", including none, is stored as False, and an empty description is stored as
    ''' an empty string rather than null. Only ExceptionLogicaNegocio is caught and listed in
    ''' ucErroresLN; any other exception propagates.
    ''' </summary>
    Protected Sub AgregarIntervencionTerceros()
        Dim dsEventoOperativoTerceros As New DsEventoOperativo
        Dim rero As IRero
        dsEventoOperativoTerceros.TblEventoOperativo.AddTblEventoOperativoRow(dsEventoOperativoTerceros.TblEventoOperativo.NewTblEventoOperativoRow)
        If rblTerceros.SelectedValue = "Si" Then
            dsEventoOperativoTerceros.TblEventoOperativo(0).intervencionTerceros = True
        Else
            If rblTerceros.SelectedValue = "No" Then
                dsEventoOperativoTerceros.TblEventoOperativo(0).intervencionTerceros = False
            Else
                dsEventoOperativoTerceros.TblEventoOperativo(0).intervencionTerceros = False
            End If
        End If
        If txtTerceros.Text <> "" Then
            dsEventoOperativoTerceros.TblEventoOperativo(0).descripcionIntervencion = txtTerceros.Text
        Else
            dsEventoOperativoTerceros.TblEventoOperativo(0).descripcionIntervencion = ""
        End If

        ' The label text is converted to the row's id type on assignment, so the label must hold a
        ' number.
        dsEventoOperativoTerceros.TblEventoOperativo(0).idEventoOperativo = lblIdEventoOperativo.Text
        rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            rero.GuardarIntervencionTercerosEnEvento(dsEventoOperativoTerceros)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the ids restored in Page_Load. If the labels were empty, both ids are sent as 0.
    ''' </summary>
    Protected Sub btnSeleccionAgentes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionAgentes.Click
        Response.Redirect("SeleccionAgentesAsociadosAEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    Protected Sub btnSeleccionActivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleccionActivos.Click
        Response.Redirect("SeleccionActivosAsociadosAEvento.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PartesAnalisisEventoOperativo.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
    End Sub

    ''' <summary>
    ''' A lblIdEventoAgente value of "0" marks an agent not yet linked to the event. Any other value
    ''' pre-checks the box so existing links show as selected.
    ''' </summary>
    Protected Sub gvListaAgentes_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAgentes.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkAgente As CheckBox = e.Row.FindControl("chkAgente")
            Dim lblIdEventoAgente As Label = e.Row.FindControl("lblIdEventoAgente")
            If lblIdEventoAgente.Text <> "0" Then
                chkAgente.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends one row for each agent that is checked now or was linked before (id not "0").
    ''' Unlinked, unchecked agents are skipped. For example, with A checked and new, B linked but
    ''' now unchecked, and C unchecked and new, two rows go out: A with True and B with False.
    ''' Earlier links therefore reach the service with their current checkbox state.
    ''' </summary>
    Protected Sub btnGuardarAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarAgente.Click
        Dim dsEventoAgente As New DsEventoAgente
        Dim rero As IRero
        Dim contadorTblEventoAgente As Integer

        For Each row As GridViewRow In gvListaAgentes.Rows
            If row.RowType = DataControlRowType.DataRow Then
                Dim chkAgente As CheckBox = row.FindControl("chkAgente")
                Dim lblIdAgente As Label = row.FindControl("lblIdAgente")
                Dim lblIdEventoAgente As Label = row.FindControl("lblIdEventoAgente")
                If chkAgente.Checked = True Or (lblIdEventoAgente.Text <> "0") Then
                    ' Rows are appended in order from index 0, so the counter always points at the
                    ' row just added.
                    dsEventoAgente.TblEventoAgente.AddTblEventoAgenteRow(dsEventoAgente.TblEventoAgente.NewTblEventoAgenteRow)
                    dsEventoAgente.TblEventoAgente(contadorTblEventoAgente).idEventoOperativo = lblIdEventoOperativo.Text
                    dsEventoAgente.TblEventoAgente(contadorTblEventoAgente).idAgente = lblIdAgente.Text
                    dsEventoAgente.TblEventoAgente(contadorTblEventoAgente).seleccionAgente = chkAgente.Checked
                    contadorTblEventoAgente += 1
                End If
            End If
        Next
        rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            rero.GuardarRelacionAgentesEvento(dsEventoAgente)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' Returns focus to the agent save button after a successful save.
            btnGuardarAgente.Focus()
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as the agent grid: any lblIdEventoActivo other than "0" marks an existing link and
    ''' pre-checks the box.
    ''' </summary>
    Protected Sub gvListaActivos_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkActivo As CheckBox = e.Row.FindControl("chkActivo")
            Dim lblIdEventoActivo As Label = e.Row.FindControl("lblIdEventoActivo")
            If lblIdEventoActivo.Text <> "0" Then
                chkActivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnGuardarAgente_Click for assets. An asset goes out if it is checked or already
    ''' linked, with seleccionActivo carrying the current checkbox state, so a linked asset that was
    ''' unchecked is sent with False.
    ''' </summary>
    Protected Sub btnGuardarActivo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarActivo.Click
        Dim dsEventoActivo As New DsEventoActivo
        Dim rero As IRero
        Dim contadorTblEventoActivo As Integer

        For Each row As GridViewRow In gvListaActivos.Rows
            If row.RowType = DataControlRowType.DataRow Then
                Dim chkActivo As CheckBox = row.FindControl("chkActivo")
                Dim lblIdActivo As Label = row.FindControl("lblIdActivo")
                Dim lblIdEventoActivo As Label = row.FindControl("lblIdEventoActivo")
                ' Or evaluates both sides, so both controls must exist in every data row.
                If chkActivo.Checked = True Or (lblIdEventoActivo.Text <> "0") Then
                    dsEventoActivo.TblEventoActivo.AddTblEventoActivoRow(dsEventoActivo.TblEventoActivo.NewTblEventoActivoRow)
                    dsEventoActivo.TblEventoActivo(contadorTblEventoActivo).idEventoOperativo = lblIdEventoOperativo.Text
                    dsEventoActivo.TblEventoActivo(contadorTblEventoActivo).idActivo = lblIdActivo.Text
                    dsEventoActivo.TblEventoActivo(contadorTblEventoActivo).seleccionActivo = chkActivo.Checked
                    contadorTblEventoActivo += 1
                End If
            End If
        Next
        rero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Try
            rero.GuardarRelacionActivosEvento(dsEventoActivo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardarActivo.Focus()
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
End Class
