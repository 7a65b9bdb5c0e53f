Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Web page where a user answers a self-assessment guide for one study office. On the first request
''' it works out the company, study, monitoring, office, area and threat ids and lists the office's
''' threats. Choosing a threat swaps the list for a grid of control questions, each with an answer
''' drop-down and a comment box. The back button on that grid saves every row and returns to the
''' threat list. The page object is rebuilt on each request, so the ids are copied into hidden
''' labels and read back into the fields by Page_Load.
''' </summary>
Public Class ResponderGuia
    Inherits BasePage

    ''' <summary>
    ''' Context ids used by the service calls below. They start at 0 on every request and only hold
    ''' real values once Page_Load copies them back from the matching lbl labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudioOficina As Integer
    Private idMonitoreo As Integer
    Private idEstudio As Integer
    Private idEstudioArea As Integer
    Private idEstudioAmenaza As Integer

    ''' <summary>
    ''' Later handlers and RowDataBound read the fields, so this must run first. The query-string
    ''' blocks run in order: IdEstudioOficina must be handled before IdEstudioAmenaza because
    ''' ElaborarGuiaControles uses the idEstudioOficina field.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        Dim datos_sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If (Not IsPostBack) Then
            ' For profile 4 the ids are worked out from the session user's own office instead of
            ' being taken only from the query string.
            If datos_sesion.IdPerfil = 4 Then
                ValidarParametrosDeUsuario()
            End If

            ' ConsultarNombresAreaYOficina also fills idEstudio, idEmpresa and idEstudioArea from
            ' the returned row. An IdEstudio query value read further down replaces that
            ' idEstudio.
            If Not IsNothing(Request.Item("IdEstudioOficina")) Then
                idEstudioOficina = CType(Request.Item("IdEstudioOficina"), Integer)
                ConsultarNombresAreaYOficina(idEstudioOficina)
                ConsultarAmenazasDeGuia(idEstudioOficina)
            End If

            If Not IsNothing(Request.Item("IdMonitoreo")) Then
                idMonitoreo = CType(Request.Item("IdMonitoreo"), Integer)
            End If

            If (Not IsNothing(Request.Item("IdEstudioAmenaza"))) Then
                idEstudioAmenaza = CType(Request.Item("IdEstudioAmenaza"), Integer)
                ElaborarGuiaControles(idEstudioAmenaza)
            End If

            If (Not IsNothing(Request.Item("IdEstudio"))) Then
                idEstudio = CType(Request.Item("IdEstudio"), Integer)
            End If

            ' The Integer fields are converted implicitly to label text. After a first load every
            ' label holds a number, "0" when no value was found, so each following postback can
            ' restore all six fields.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdEstudioOficina.Text = idEstudioOficina
            lblIdMonitoreo.Text = idMonitoreo
            lblIdEstudioArea.Text = idEstudioArea
            lblIdEstudioAmenaza.Text = idEstudioAmenaza

        End If

        ' Runs on every request, postbacks included, and turns the label text back into Integers
        ' so event handlers see the ids chosen on earlier requests.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = lblIdMonitoreo.Text
        End If
        If lblIdEstudioOficina.Text <> "" Then
            idEstudioOficina = lblIdEstudioOficina.Text
        End If
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If

        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
            ' Help topic follows the visible view: a nonzero threat id means the question grid is
            ' showing, 0 means the threat list is showing.
            If (idEstudioAmenaza <> 0) Then
                Me.Master.ParametroAyuda = "LISTAR_CUESTIONARIO"
            Else
                Me.Master.ParametroAyuda = "LISTAR_AMENAZAS"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first returned row, filling the area and office headings and the study,
    ''' company and area ids, plus their labels. The idEmpresa set here is later used by the
    ''' question grid to load answer options.
    ''' </summary>
    Private Sub ConsultarNombresAreaYOficina(ByVal idEstudioOficina As Integer)
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = _
                                    CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim tblEstudioOficina As DsEstudioOficina = sgrEtapaSiete.ConsultarNombresAreaYOficina(idEstudioOficina)
        ' Heading text is the localized label, then the id and the name, for example "Area 3:
        ' Operations".
        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & " " & tblEstudioOficina.TblEstudioOficina.Item(0).idArea & ":  " & tblEstudioOficina.TblEstudioOficina.Item(0).nombreArea
        lblOficina.Text = GetGlobalResourceObject("Idioma", "lblOficina") & " " & tblEstudioOficina.TblEstudioOficina.Item(0).idOficina & " :  " & tblEstudioOficina.TblEstudioOficina.Item(0).nombreOficina
        idEstudio = tblEstudioOficina.TblEstudioOficina.Item(0).idEstudio
        lblIdEstudio.Text = idEstudio
        ObtenerNombresDeEstudioYEmpresa(idEstudio)
        idEmpresa = tblEstudioOficina.TblEstudioOficina.Item(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
        idEstudioArea = tblEstudioOficina.TblEstudioOficina.Item(0).idEstudioArea
        lblIdEstudioArea.Text = idEstudioArea
    End Sub

    ''' <summary>
    ''' With no rows, the "office not monitored" message is shown and the threat heading and grid
    ''' are hidden. Otherwise the grid is bound to the dataset.
    ''' </summary>
    Private Sub ConsultarAmenazasDeGuia(ByVal idEstudioOficina As Integer)
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = _
                                   CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim tblEstudioAmenazaOficina As DsEstudioAmenazaOficina = sgrEtapaSiete.ConsultarAmenazasDeGuiaPorIdEstudioOficina(idEstudioOficina)

        If tblEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count <> 0 Then
            lblOficinaNoMonitoreada.Visible = False
            gvListaAmenaza.DataSource = tblEstudioAmenazaOficina
            gvListaAmenaza.DataBind()
        Else
            lblOficinaNoMonitoreada.Visible = True
            lblAmenazas.Visible = False
            gvListaAmenaza.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each threat row carries a hidden lblSi label with the row's answered flag as text. Only the
    ''' exact string "True" shows the localized yes; any other text shows no.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblIdRta As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRta As Label = CType(e.Row.FindControl("lblRespondida"), Label)
            If lblIdRta.Text = Boolean.TrueString Then
                lblRta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The RESPONDER command argument is the study-threat id of the clicked row. It is stored in
    ''' its label so the save button can still find it on the next postback.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand
        Try
            If (e.CommandName = "RESPONDER") Then
                idEstudioAmenaza = CType(e.CommandArgument, Integer)
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                Dim sgrEtapaDos As ISistemaGestionRiesgosEtapaDos = _
                                    CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
                Dim tblEstudioAmenaza As DsEstudioAmenaza = _
                    sgrEtapaDos.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
                ' Header shows the threat's id and description from the first returned row, for
                ' example "Threat: 12-Fire".
                lblAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & tblEstudioAmenaza.TblEstudioAmenaza.Item(0).idAmenaza & "-" & tblEstudioAmenaza.TblEstudioAmenaza.Item(0).descripcionAmenaza
                ElaborarGuiaControles(idEstudioAmenaza)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Switches from the threat list to the control grid. The parameter gives the threat, while the
    ''' office comes from the idEstudioOficina field, so that field must be set before this call.
    ''' </summary>
    Private Sub ElaborarGuiaControles(ByVal idEstudioAmenaza As Integer)
        tblListaAmenazas.Visible = False
        btnVolverDos.Visible = True
        tblControles.Visible = True

        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim tblGuiaAutoaseguramientoControl As DsGuiaAutoaseguramientoControl = sgrEtapaSiete.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenaza(idEstudioOficina, idEstudioAmenaza)

        gvControlesRespuesta.DataSource = tblGuiaAutoaseguramientoControl
        gvControlesRespuesta.DataBind()
    End Sub

    ''' <summary>
    ''' Runs for each bound row of the control grid. It builds the question text and fills that
    ''' row's answer drop-down with the company's answer options.
    ''' </summary>
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvControlesRespuesta.RowDataBound
        Dim configuracionElementoCl As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblPregunta As Label = CType(e.Row.FindControl("lblPregunta"), Label)
            Dim lblIdControl As Label = CType(e.Row.FindControl("lblIdControl"), Label)
            Dim lblDescripcionControl As Label = CType(e.Row.FindControl("lblDescripcionControl"), Label)
            Dim lblIdCargoSupervisor As Label = CType(e.Row.FindControl("lblIdCargoSupervisor"), Label)
            Dim lblNombreCargoSupervisor As Label = CType(e.Row.FindControl("lblNombreCargoSupervisor"), Label)
            Dim lblIdCargoEjecutor As Label = CType(e.Row.FindControl("lblIdCargoEjecutor"), Label)
            Dim lblNombreCargoEjecutor As Label = CType(e.Row.FindControl("lblNombreCargoEjecutor"), Label)


            ' A nonzero executor post id uses the four-argument "manual control" text, which
            ' includes the executor's name. An id of "0" uses the three-argument "automatic
            ' control" text, with only the supervisor.
            If lblIdCargoEjecutor.Text <> "0" Then
                lblPregunta.Text = String.Format(GetLocalResourceObject("lblPreguntaControlManual"), lblIdControl.Text, lblDescripcionControl.Text, lblNombreCargoEjecutor.Text, lblNombreCargoSupervisor.Text)
            Else
                lblPregunta.Text = String.Format(GetLocalResourceObject("lblPreguntaControlAutomatico"), lblIdControl.Text, lblDescripcionControl.Text, lblNombreCargoSupervisor.Text)
            End If

            Dim lblIdRespuestaEmpresa As Label = CType(e.Row.FindControl("lblIdRespuestaEmpresa"), Label)

            ' The naming container of a cell is the row that holds it, so grw is the same row as
            ' e.Row.
            Dim grw As GridViewRow = CType(e.Row.Cells(1).NamingContainer, GridViewRow)
            Dim drpRespuestasMonitoreo As DropDownList = CType(grw.FindControl("drpRespuestasMonitoreo"), DropDownList)

            ' The answer list is queried once per data row for the company in idEmpresa, so
            ' idEmpresa must already be restored or loaded when binding happens.
            Dim tblRespuesta As DsRespuesta = configuracionElementoCl.ConsultarRespuesta(idEmpresa)

            drpRespuestasMonitoreo.DataSource = tblRespuesta
            drpRespuestasMonitoreo.DataValueField = tblRespuesta.TblRespuesta.idRespuestaEmpresaColumn.ColumnName
            drpRespuestasMonitoreo.DataTextField = tblRespuesta.TblRespuesta.descripcionColumn.ColumnName
            drpRespuestasMonitoreo.DataBind()
            ' Handlers elsewhere treat index 0 of this list as "no answer", checking SelectedIndex
            ' > 0 or <= 0.
            WebCambios.adicionaVacioADropDown(drpRespuestasMonitoreo)

            ' Preselects the saved answer. If the saved id is not among the options, setting
            ' SelectedValue throws; the exception is swallowed and nothing is preselected.
            If lblIdRespuestaEmpresa.Text <> "" Then
                Try
                    drpRespuestasMonitoreo.SelectedValue = lblIdRespuestaEmpresa.Text
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies every data row of the control grid into a new dataset, saves it in one call and then
    ''' returns to the threat list.
    ''' </summary>
    Protected Sub btnVolverDos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolverDos.Click
        Dim drpRespuestasMonitoreo As DropDownList
        Dim tblGuiaAutoaseguramientoControl As New DsGuiaAutoaseguramientoControl
        Dim i As Integer = 0
        ' i counts only data rows, so it always points at the row just added to the table. That
        ' keeps Item(i) matched to the current grid row even if non-data rows appear in the loop.
        For Each grw As GridViewRow In gvControlesRespuesta.Rows
            If grw.RowType = DataControlRowType.DataRow Then
                drpRespuestasMonitoreo = CType(grw.FindControl("drpRespuestasMonitoreo"), DropDownList)
                Dim lblIdGuia As Label = CType(grw.FindControl("lblIdGuia"), Label)
                Dim txtComentario As TextBox = CType(grw.FindControl("txtComentario"), TextBox)
                Dim lblIdEstudioAmenazaArea As Label = CType(grw.FindControl("lblIdEstudioAmenazaArea"), Label)

                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.AddTblGuiaAutoaseguramientoControlRow(tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.NewTblGuiaAutoaseguramientoControlRow())
                ' Index 0 means no answer was picked, and it is saved as answer id 0. Otherwise
                ' the selected value is converted implicitly from its text.
                If drpRespuestasMonitoreo.SelectedIndex > 0 Then
                    tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idRespuestaEmpresa = drpRespuestasMonitoreo.SelectedValue
                Else
                    tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idRespuestaEmpresa = 0
                End If
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idGuiaAutoaseguramientoControl = lblIdGuia.Text
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).comentario = txtComentario.Text
                ' Threat, office and area ids come from the page fields that Page_Load restored
                ' from the labels. The guide and threat-area ids come from each row's own labels.
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idEstudioAmenaza = idEstudioAmenaza
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idEstudioOficina = idEstudioOficina
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idEstudioArea = idEstudioArea
                tblGuiaAutoaseguramientoControl.TblGuiaAutoaseguramientoControl.Item(i).idEstudioAmenazaArea = lblIdEstudioAmenazaArea.Text
                i += 1
            End If
        Next
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)

        Try
            ' Only on a successful save does the view switch back. The threat list is then rebound
            ' so its answered column shows the new answers. On a business exception the error is
            ' shown and the grid stays visible.
            sgrEtapaSiete.GuardarEvaluacionMonitoreoCumplimientoPorAmenaza(tblGuiaAutoaseguramientoControl)
            tblListaAmenazas.Visible = True
            tblControles.Visible = False
            btnVolverDos.Visible = False
            ConsultarAmenazasDeGuia(idEstudioOficina)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Wired from markup rather than a Handles clause. Index 0 (no answer) and -1 leave without
    ''' saving anything.
    ''' </summary>
    Protected Sub drpRespuestasMonitoreo_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim drpRespuestasMonitoreo As DropDownList = CType(sender, DropDownList)
        Dim grw As GridViewRow = CType(drpRespuestasMonitoreo.NamingContainer, GridViewRow)
        Dim lblIdGuia As Label = CType(grw.FindControl("lblIdGuia"), Label)
        Dim txtComentario As TextBox = CType(grw.FindControl("txtComentario"), TextBox)
        If drpRespuestasMonitoreo.SelectedIndex <= 0 Then
            Return
        End If
        Dim idRespuesta As Integer = CType(drpRespuestasMonitoreo.SelectedValue, Integer)
        Dim configuracionElementoCl As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim tblRespuesta As DsRespuesta = configuracionElementoCl.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuesta)
        ' Decision uses the first returned row's valorRespuesta, not the answer id itself.
        Dim valorRespuesta As Integer = tblRespuesta.TblRespuesta.Item(0).valorRespuesta

        ' Any value other than 5, for example 3, sends the user to pick a reason, passing guide
        ' id, answer id and the URL-encoded comment. Response.Redirect ends the current response,
        ' so nothing after it runs.
        If valorRespuesta <> 5 Then
            Response.Redirect("SeleccionarMotivoIncumplimiento.aspx?IdGuia=" & lblIdGuia.Text & "&IdRespuestaEmpresa=" & idRespuesta & "&txtComentario=" & Server.UrlEncode(txtComentario.Text))
        Else
            ' A value of 5 saves the answer and comment at once and removes any reason linked to
            ' this guide in the current monitoring. The row then keeps the focus.
            Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
            sgrEtapaSiete.GuardarRespuestaDePreguntaGuia(lblIdGuia.Text, idRespuesta, txtComentario.Text)
            sgrEtapaSiete.EliminarRelacionConMotivoIncumplimiento(lblIdGuia.Text, idMonitoreo)
            grw.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fields were restored from the labels in Page_Load, so the redirect carries the ids of this
    ''' page's context. Profile 4 goes to the configuration study list, and other profiles go to the
    ''' guide list for the study.
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        Dim datos_sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If datos_sesion.IdPerfil = 4 Then
            Response.Redirect("../Configuracion/ListarEstudios.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("ListarGuiasParaResponder.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
    End Sub

    ''' <summary>
    ''' Company and user come from the session; the study comes from the IdEstudio query value,
    ''' which converts to 0 when it is missing. The user's office is taken from the first row of the
    ''' user lookup.
    ''' </summary>
    Private Sub ValidarParametrosDeUsuario()
        Dim datos_sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Dim idUsuario As Integer = datos_sesion.IdUsuario
        idEmpresa = datos_sesion.IdEmpresa
        lblIdEmpresa.Text = idEmpresa
        Dim srcClUsuario As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        ' con el id de usuario se consulta su oficina
        Dim tblUsuario As DsUsuario = srcClUsuario.ConsultarUsuarioPoridUsuario(idUsuario)
        Dim idOficina As Integer = tblUsuario.TblUsuario.Item(0).idOficina

        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        idEstudio = CType(Request.Item("IdEstudio"), Integer)
        ' Zero means no current monitoring for the study. In that case the no-monitoring message
        ' replaces the area, office and threat list.
        idMonitoreo = ConsultarMonitoreoActual(idEstudio)

        If idMonitoreo <> 0 Then
            lblIdMonitoreo.Text = idMonitoreo
            'con el id de la oficina se consulta  al tabla EstudioOficina para obtener el idEstudioArea y el idEstudioOficina
            idEstudioOficina = sgrEtapaSiete.ConsultarEstudioOficinaPorIdOficinaAndIdEstudioAndIdMonitoreo(idOficina, idEstudio, idMonitoreo)
            lblIdEstudioOficina.Text = idEstudioOficina
            ConsultarNombresAreaYOficina(idEstudioOficina)
            ConsultarAmenazasDeGuia(idEstudioOficina)
        Else
            lblNoMonitoreo.Visible = True
            lblArea.Visible = False
            lblOficina.Visible = False
            lblOficinaNoMonitoreada.Visible = False
            lblAmenazas.Visible = False
            gvListaAmenaza.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Parameter has no declared type, so the value is passed to the service late-bound. Returns
    ''' the first row's monitoring id, or 0 when the study has no current monitoring.
    ''' </summary>
    Private Function ConsultarMonitoreoActual(idEstudio) As Integer
        Dim sgrEtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim tblMonitoreo As Com.Alvozo.LogicaNegocio.DsMonitoreo = sgrEtapaSiete.CargarMonitoreoActual(idEstudio)
        If tblMonitoreo.TblMonitoreo.Count > 0 Then
            Return tblMonitoreo.TblMonitoreo.Item(0).idMonitoreo
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Fills the study and company names from the first returned row.
    ''' </summary>
    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim sgrEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim tblEstudio As DsEstudio = sgrEtapaUno.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = tblEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = tblEstudio.TblEstudio.Item(0).nombreEmpresa
    End Sub

End Class
