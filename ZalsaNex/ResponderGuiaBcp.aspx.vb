Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ResponderGuiaBcp
    Inherits BasePage

    ''' <summary>
    ''' These five ids last for a single request only. Page_Load refills each one from its matching
    ''' hidden label, and the labels carry the values between postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idOficina As Integer
    Private idMonitoreoBcp As Integer
    Private idArea As Integer
    Private idActividadCritica As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden again on every request. Only the catch blocks in the
        ' RowCommand and btnVolverDos handlers make it visible.
        ucErroresLN.Visible = False
        ' The session object is read without a null check, so a request that has no DATOS_SESION
        ' entry fails when IdPerfil is read.
        Dim dat As Sesion = Session(DATOS_SESION)
        If Not IsPostBack Then
            ' For profile 10, company, office and monitoring come from the session user and that
            ' user's record instead of the query string. Query-string values read below can still
            ' overwrite the labels set here.
            If (dat.IdPerfil = 10) Then
                ValidarParametrosDeUsuario()
            End If

            ' Request values are converted implicitly to Integer, so a non-numeric IdOficina
            ' throws. ConsultarNombresAreaYOficina also sets idEmpresa and idArea, and the labels
            ' then store them.
            If Not IsNothing(Request("IdOficina")) Then
                idOficina = Request("IdOficina")
                ConsultarNombresAreaYOficina(idOficina)
                lblIdEmpresa.Text = idEmpresa
                lblIdOficina.Text = idOficina
                lblIdArea.Text = idArea
            End If

            If Not IsNothing(Request("IdMonitoreoBcp")) Then
                idMonitoreoBcp = Request("IdMonitoreoBcp")
                lblIdMonitoreoBcp.Text = idMonitoreoBcp
                ' idOficina here is whatever the field holds at this point: the query value if
                ' IdOficina was present, otherwise 0, because a profile 10 user's office is only
                ' placed in lblIdOficina.
                ConsultarActividadesClaveDeGuia(idOficina, idMonitoreoBcp)
            End If

            If Not IsNothing(Request("IdActividadCritica")) Then
                idActividadCritica = Request("IdActividadCritica")
                ' Passing IdActividadCritica in the query string opens the requirements view
                ' directly and skips the activity list.
                ElaborarGuiaRequerimientos(idActividadCritica)
                lblIdActividadCrtica.Text = idActividadCritica
            End If

        End If

        ' This block runs on every request, including postbacks, so the event handlers that run
        ' later can rely on the fields. An empty label leaves its field at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If lblIdOficina.Text <> "" Then
            idOficina = CInt(lblIdOficina.Text)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdActividadCrtica.Text <> "" Then
            idActividadCritica = CInt(lblIdActividadCrtica.Text)
            ' The help topic follows the current view: a nonzero activity id means the
            ' requirements questionnaire is showing, and 0 means it is not.
            If idActividadCritica <> 0 Then
                Master.ParametroAyuda = "LISTAR_CUESTIONARIO"
            Else
                Master.ParametroAyuda = "LISTAR_AMENAZAS"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the first row of the result is used. An office with no row throws on index 0. The
    ''' company and area ids are taken from this row, replacing any company id set earlier from the
    ''' session.
    ''' </summary>
    Private Sub ConsultarNombresAreaYOficina(ByVal idOficina As Integer)
        Dim servicioConfEmpresa As IConfiguracionEmpresa
        Dim dsOficina As DsOficina
        servicioConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsOficina = servicioConfEmpresa.ConsultarDatosOficinaAndArea(idOficina)

        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & " " & dsOficina.TblOficina(0).idArea & ":  " & dsOficina.TblOficina(0).nombreArea
        lblOficina.Text = GetGlobalResourceObject("Idioma", "lblOficina") & " " & dsOficina.TblOficina(0).idOficina & " :  " _
            & dsOficina.TblOficina(0).nombreOficina

        idEmpresa = dsOficina.TblOficina(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
        CargarNombreEmpresa(idEmpresa)

        idArea = dsOficina.TblOficina(0).idArea
        lblIdArea.Text = idArea
    End Sub

    'Metodo para cargar el nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfEmpresa As IConfiguracionEmpresa
        servicioConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = servicioConfEmpresa.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' An empty guide result hides the activity list and its caption and shows the not-monitored
    ''' message. Otherwise the grid is bound and its RowDataBound handler fills the answered column.
    ''' </summary>
    Private Sub ConsultarActividadesClaveDeGuia(ByVal idOficina As Integer, ByVal idMonitoreoBcp As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        Dim dsGuia As DsGuiaCumplimientoRequerimiento
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsGuia = servicioMonitoreoBcp.ConsultarActividadesClaveParaGuiaPorIdOficina(idOficina, idMonitoreoBcp)


        If dsGuia.TblGuiaCumplimientoRequerimiento.Count <> 0 Then
            lblOficinaNoMonitoreada.Visible = False
            gvListaActividades.DataSource = dsGuia
            gvListaActividades.DataBind()
        Else
            lblOficinaNoMonitoreada.Visible = True
            lblActividades.Visible = False
            gvListaActividades.Visible = False
        End If

    End Sub

    Protected Sub gvListaActividades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActividades.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label = e.Row.FindControl("lblSi")
            Dim lblRespondidaS As Label = e.Row.FindControl("lblRespondida")
            ' lblSi holds the bound value as text. Only the exact string "True" shows the
            ' localized Yes. Anything else, including empty, shows No.
            If lblSi.Text = "True" Then
                lblRespondidaS.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondidaS.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub gvListaActividades_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaActividades.RowCommand

        Try
            ' The selected activity id is stored in lblIdActividadCrtica so that later postbacks,
            ' such as saving or changing an answer, still know which activity is open.
            If e.CommandName = "RESPONDER" Then
                idActividadCritica = e.CommandArgument
                lblIdActividadCrtica.Text = idActividadCritica

                Dim servicioPlanContinuidad = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), IPlanContinuidadNegocio)
                Dim dsActividadCritica As DsActividadCritica = servicioPlanContinuidad.ConsultarActividadCriticaPorId(idActividadCritica)

                ' The caption is built from the first row returned for the id, for example
                ' "Activity: 12-Payroll". A business-layer exception from this lookup is caught
                ' below and shown in ucErroresLN.
                lblActividades.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblActividad"), String)) & ": " & dsActividadCritica.TblActividadCritica(0).idActividadCritica & "-" & dsActividadCritica.TblActividadCritica(0).descripcionActividad

                lblActividades.Visible = True
                ElaborarGuiaRequerimientos(idActividadCritica)

            End If

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' The view switches from the activity list to the requirements table. The guide query uses the
    ''' current idMonitoreoBcp field, so the caller must set that field before calling.
    ''' </summary>
    Private Sub ElaborarGuiaRequerimientos(ByVal idActividadCritica As Integer)
        Dim servicioConfEmpresa As IConfiguracionEmpresa
        Dim dsGuia As DsGuiaCumplimientoRequerimiento

        tblListaActividades.Visible = False
        btnVolverDos.Visible = True
        tblRequerimientos.Visible = True

        Dim dat As Sesion = Session(DATOS_SESION)
        Dim idUsuario As Integer
        idUsuario = dat.IdUsuario
        servicioConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Profile 10 users always answer for their own office from the user record. Other profiles
        ' use the office kept in lblIdOficina.
        If dat.IdPerfil = 10 Then
            Dim dsUsuario As Com.Alvozo.LogicaNegocio.DsUsuario
            dsUsuario = servicioConfEmpresa.ConsultarUsuarioPoridUsuario(idUsuario)
            idOficina = dsUsuario.TblUsuario(0).idOficina
        Else
            idOficina = CInt(lblIdOficina.Text)
        End If

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsGuia = servicioMonitoreoBcp.ConsultarReqDeGuiaPorOficinaAndActividadAndMonitoreo(idOficina, idActividadCritica, idMonitoreoBcp)

        gvRequerimientosRespuesta.DataSource = dsGuia
        gvRequerimientosRespuesta.DataBind()
    End Sub

    ''' <summary>
    ''' The service is obtained for every row, header and footer included. ConsultarRespuesta is
    ''' then called once per data row, so a guide with 20 requirements makes 20 calls.
    ''' </summary>
    Protected Sub gvRequerimientosRespuesta_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvRequerimientosRespuesta.RowDataBound
        Dim servicioConfElementoSGR As IConfiguracionElementoSGR
        servicioConfElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblPregunta As Label = e.Row.FindControl("lblPregunta")
            Dim lblIdRequerimientoBcp As Label = e.Row.FindControl("lblIdRequerimientoBcp")
            Dim lblDescripcionRequerimiento As Label = e.Row.FindControl("lblDescripcionRequerimiento")
            ' The question text is a localized format string filled with the requirement id as {0}
            ' and its description as {1}.
            lblPregunta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPregCumplReq"), lblIdRequerimientoBcp.Text, lblDescripcionRequerimiento.Text)

            Dim lblIdRespuestaEmpresa As Label = e.Row.FindControl("lblIdRespuestaEmpresa")
            ' The NamingContainer of a cell is the row itself, so this lookup finds the drop-down
            ' in the same row.
            Dim gridViewRow As GridViewRow = CType(e.Row.Cells(1).NamingContainer, GridViewRow)
            Dim drpRespuestasMonitoreo As DropDownList = gridViewRow.FindControl("drpRespuestasMonitoreo")


            Dim dsRespuesta As DsRespuesta
            ' The answer options come from idEmpresa. On the first load that field is set by
            ' ConsultarNombresAreaYOficina, and on postbacks it is set from lblIdEmpresa.
            dsRespuesta = servicioConfElementoSGR.ConsultarRespuesta(idEmpresa)
            drpRespuestasMonitoreo.DataSource = dsRespuesta
            drpRespuestasMonitoreo.DataValueField = dsRespuesta.TblRespuesta.idRespuestaEmpresaColumn.ColumnName
            drpRespuestasMonitoreo.DataTextField = dsRespuesta.TblRespuesta.descripcionColumn.ColumnName
            drpRespuestasMonitoreo.DataBind()
            adicionaVacioADropDown(drpRespuestasMonitoreo)
            ' A saved answer is preselected. The SelectedValue setter throws when the value is not
            ' in the list, for example after the company's answers change. That case is swallowed,
            ' and the default selection stays.
            If lblIdRespuestaEmpresa.Text <> "" Then
                Try
                    drpRespuestasMonitoreo.SelectedValue = lblIdRespuestaEmpresa.Text

                Catch ex As Exception
                    'No se encontró valor seleccionado
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' The handler is not bound with Handles, so the drop-down markup must wire it. A selected
    ''' index of 0 or less counts as no answer and saves nothing, the same rule btnVolverDos uses.
    ''' </summary>
    Protected Sub drpRespuestasMonitoreo_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim drpRespuestasMonitoreo As DropDownList = CType(sender, DropDownList)

        Dim gridViewRow As GridViewRow = CType(drpRespuestasMonitoreo.NamingContainer, GridViewRow)
        Dim lblIdGuia As Label = gridViewRow.FindControl("lblIdGuia")
        Dim txtComentario As TextBox = gridViewRow.FindControl("txtComentario")
        If drpRespuestasMonitoreo.SelectedIndex <= 0 Then
            Return
        End If
        Dim idRespuestaEmpresa As Integer = CInt(drpRespuestasMonitoreo.SelectedValue)

        Dim servicioConfElementoSGR As IConfiguracionElementoSGR
        servicioConfElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRespuesta As DsRespuesta
        dsRespuesta = servicioConfElementoSGR.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)

        ' The lookup reads the first row's valorRespuesta. Any value other than 5, for example 3,
        ' redirects to the noncompliance-reason page with the guide id, the answer id and the
        ' URL-encoded comment, so a reason can be chosen before saving. A value of exactly 5 saves
        ' the answer at once. It then removes any noncompliance-reason link for this guide row in
        ' the current monitoring, so a requirement changed to 5 keeps no stale reason.
        If dsRespuesta.TblRespuesta(0).valorRespuesta <> 5 Then
            Response.Redirect("SeleccionarMotIncumplimientoBcp.aspx" & "?IdGuia=" & lblIdGuia.Text & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(txtComentario.Text))
        Else
            Dim servicioMonitoreoBcp As IMonitoreoBcp
            servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
            servicioMonitoreoBcp.GuardarRtaDePreguntaGuiaParaBcp(lblIdGuia.Text, idRespuestaEmpresa, txtComentario.Text)
            servicioMonitoreoBcp.EliminarRelacionConMotivoIncumplimientoBcp(CInt(lblIdGuia.Text), idMonitoreoBcp)
            gridViewRow.Focus()
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Dim dat As Sesion = Session(DATOS_SESION)
        ' Profile 10 users have no list page to go back to, so the button is only hidden. Other
        ' profiles return to the guide list with the current company and monitoring ids.
        If (dat.IdPerfil = 10) Then
            btnVolver.Visible = False
        Else
            Response.Redirect("ListarGuiasBcpParaResponder.aspx" & "?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
        End If
    End Sub

    ''' <summary>
    ''' All rows are saved in one call. Each grid data row becomes one dataset row, and unanswered
    ''' rows are sent with idRespuestaEmpresa 0. Only after a successful save does the page go back
    ''' to the activity list, re-querying it so the answered column is refreshed. On a business
    ''' exception the requirements table stays visible with the errors shown.
    ''' </summary>
    Protected Sub btnVolverDos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolverDos.Click
        Dim drpRespuestasMonitoreo As DropDownList
        Dim dsGuiaCumpReq As New DsGuiaCumplimientoRequerimiento
        Dim i As Integer = 0
        For Each gvRow As GridViewRow In gvRequerimientosRespuesta.Rows
            If gvRow.RowType = DataControlRowType.DataRow Then

                drpRespuestasMonitoreo = CType(gvRow.FindControl("drpRespuestasMonitoreo"), DropDownList)

                Dim lblIdGuia As Label = gvRow.FindControl("lblIdGuia")
                Dim txtComentario As TextBox = gvRow.FindControl("txtComentario")
                Dim lblIdArea As Label = gvRow.FindControl("lblIdArea")
                ' The empty row is added first and then filled through index i. i counts only the
                ' data rows added, so it stays aligned with the dataset even if the grid has other
                ' row types.
                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento.AddTblGuiaCumplimientoRequerimientoRow(dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento.NewTblGuiaCumplimientoRequerimientoRow())
                If drpRespuestasMonitoreo.SelectedIndex > 0 Then
                    dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idRespuestaEmpresa = CInt(drpRespuestasMonitoreo.SelectedValue)
                Else
                    dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idRespuestaEmpresa = 0
                End If

                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idGuiaCumplimientoRequerimiento = CInt(lblIdGuia.Text)
                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).comentario = txtComentario.Text
                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idActividadCritica = idActividadCritica

                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idOficina = idOficina
                ' The area is read from each grid row's own lblIdArea, not from the page-level
                ' idArea field.
                dsGuiaCumpReq.TblGuiaCumplimientoRequerimiento(i).idArea = CInt(lblIdArea.Text)
                i = i + 1

            End If
        Next

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Try
            servicioMonitoreoBcp.GuardarEvaluacionMonitoreoCumplimientoPorRequerimiento(dsGuiaCumpReq)
            tblListaActividades.Visible = True
            tblRequerimientos.Visible = False
            btnVolverDos.Visible = False

            lblActividades.Visible = False
            ConsultarActividadesClaveDeGuia(idOficina, idMonitoreoBcp)

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' This runs only for profile 10 on the first load. It fills lblIdEmpresa, lblIdOficina and
    ''' lblIdMonitoreoBcp, which Page_Load then copies into the fields.
    ''' </summary>
    Private Sub ValidarParametrosDeUsuario()
        Dim servicioConfEmpresa As IConfiguracionEmpresa
        Dim dat As Sesion = Session(DATOS_SESION)
        idEmpresa = dat.IdEmpresa
        lblIdEmpresa.Text = idEmpresa
        Dim idUsuario As Integer
        idUsuario = dat.IdUsuario

        servicioConfEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsUsuario As Com.Alvozo.LogicaNegocio.DsUsuario
        dsUsuario = servicioConfEmpresa.ConsultarUsuarioPoridUsuario(idUsuario)

        ' This local hides the idOficina field. The field gets the office later, from lblIdOficina
        ' in Page_Load.
        Dim idOficina As Integer
        idOficina = dsUsuario.TblUsuario(0).idOficina
        lblIdOficina.Text = idOficina

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        dsMonitoreoBcp = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)
        ' Without a current monitoring for the company, the office, area, activity caption and
        ' list are all hidden, and only lblNoMonitoreo is shown.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
            ' ConsultarNombresAreaYOficina resets idEmpresa and lblIdEmpresa from the office row,
            ' replacing the session company set above.
            ConsultarNombresAreaYOficina(idOficina)
            ConsultarActividadesClaveDeGuia(idOficina, CInt(lblIdMonitoreoBcp.Text))
        Else
            lblNoMonitoreo.Visible = True
            lblArea.Visible = False
            lblOficina.Visible = False
            lblOficinaNoMonitoreada.Visible = False
            lblActividades.Visible = False
            gvListaActividades.Visible = False
        End If


    End Sub

End Class
