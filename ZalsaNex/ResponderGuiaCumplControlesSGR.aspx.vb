' Lets a user answer an audit compliance guide of controls for one audited office. On first load
' it reads ids from the query string, shows the area, office, study and company names, and lists
' the guide's threats. Picking a threat, or arriving with IdEstudioAmenaza, switches to a grid of
' controls with one response dropdown per row. Ids survive postbacks only through labels, which
' Page_Load copies back into the fields on every request. A dropdown change either saves that
' answer at once or redirects to pick noncompliance reasons, and btnVolverDos saves every row
' together before returning to the threat list.
Imports Com.Alvozo.Comunes.Utilidades
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Class ResponderGuiaCumplControlesSGR
    Inherits BasePage
    ''' <summary>
    ''' These ids start at 0 on each request; Page_Load refills them from the matching labels, so
    ''' any new value must also be written to its label to survive a postback.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudioOficinaAuditoria As Integer
    Private idPlanAuditoria As Integer
    Private idEstudio As Integer
    Private idEstudioArea As Integer
    Private idEstudioAmenaza As Integer

    ''' <summary>
    ''' Runs before the grid and button handlers, so those handlers always see ids already restored
    ''' from the labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        Dim datosSesion As Sesion = Session.Item(WebCambios.DATOS_SESION)

        If Not IsPostBack Then
            ' Query-string values are converted implicitly to Integer, so a non-numeric value
            ' throws here; an absent value leaves the field at 0.
            If Not IsNothing(Request.Item("IdEstudioOficinaAuditoria")) Then
                idEstudioOficinaAuditoria = Request.Item("IdEstudioOficinaAuditoria")
                ConsultarNombresAreaYOficina(idEstudioOficinaAuditoria)
                ' ConsultarNombresAreaYOficina must run first because it sets idEstudio, idEmpresa
                ' and idEstudioArea, which are written to the labels below.
                ConsultarAmenazasDeGuia(idEstudioOficinaAuditoria)
            End If
            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = Request.Item("IdPlanAuditoria")
            End If
            If Not IsNothing(Request.Item("IdEstudioAmenaza")) Then
                idEstudioAmenaza = Request.Item("IdEstudioAmenaza")
                ' ElaborarGuiaControles reads the field idEstudioOficinaAuditoria, so it only
                ' finds controls when IdEstudioOficinaAuditoria was also in the query string.
                ElaborarGuiaControles(idEstudioAmenaza)
            End If
            If Not IsNothing(Request.Item("IdEstudio")) Then
                ' An IdEstudio in the query string overrides the value that
                ' ConsultarNombresAreaYOficina loaded from the service.
                idEstudio = Request.Item("IdEstudio")
            End If
            ' Labels are the page's only store for these ids between requests; fields still at 0
            ' are stored as "0", not as empty text.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdEstudioOficinaAuditoria.Text = idEstudioOficinaAuditoria
            lblIdPlanAuditoria.Text = idPlanAuditoria
            lblIdEstudioArea.Text = idEstudioArea
            lblIdEstudioAmenaza.Text = idEstudioAmenaza
        End If

        ' On a postback this block is the only source of the ids. An empty label leaves its field
        ' at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If lblIdEstudioOficinaAuditoria.Text <> "" Then
            idEstudioOficinaAuditoria = lblIdEstudioOficinaAuditoria.Text
        End If
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
    End Sub

    ''' <summary>
    ''' Reads only the first row of the result, so an empty result throws when it is indexed. The
    ''' office line is shown only for offices created by a user.
    ''' </summary>
    Private Sub ConsultarNombresAreaYOficina(ByVal idEstudioOficinaAuditoria As Integer)
        Dim servicio As AuditoriaSGR.IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
        Dim datos As DsEstudioOficina
        datos = servicio.ConsultarNombresAreaYOficinaParaAuditoria(idEstudioOficinaAuditoria)
        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & " " & datos.TblEstudioOficina(0).idArea & ":  " & datos.TblEstudioOficina(0).nombreArea
        If datos.TblEstudioOficina(0).creadaPorUsuario Then
            lblOficina.Text = GetGlobalResourceObject("Idioma", "lblOficina") & " " & datos.TblEstudioOficina(0).idOficina & " :  " & datos.TblEstudioOficina(0).nombreOficina
        Else
            lblOficina.Visible = False
        End If
        idEstudio = datos.TblEstudioOficina(0).idEstudio
        lblIdEstudio.Text = idEstudio
        ' The study name lookup needs idEstudio, so it runs right after that id is taken from the
        ' same row.
        ObtenerNombresDeEstudioYEmpresa(idEstudio)
        idEmpresa = datos.TblEstudioOficina(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
        idEstudioArea = datos.TblEstudioOficina(0).idEstudioArea
        lblIdEstudioArea.Text = idEstudioArea
    End Sub

    ''' <summary>
    ''' Fills the study and company names from the first row of the study loaded by id.
    ''' </summary>
    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim datos As DsEstudio
        datos = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = datos.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = datos.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Switches between the threat grid and the not-monitored message according to whether the
    ''' guide has any threats.
    ''' </summary>
    Private Sub ConsultarAmenazasDeGuia(ByVal idEstudioOficinaAuditoria As Integer)
        Dim servicio As AuditoriaSGR.IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
        Dim datos As DsEstudioAmenazaOficina = servicio.ConsultarAmenazasDeGuiaPorIdEstudioOficinaParaAuditoria(idEstudioOficinaAuditoria)
        If datos.TblEstudioAmenazaOficina.Count <> 0 Then
            lblOficinaNoMonitoreada.Visible = False
            gvListaAmenaza.DataSource = datos
            gvListaAmenaza.DataBind()
        Else
            lblOficinaNoMonitoreada.Visible = True
            lblAmenazas.Visible = False
            gvListaAmenaza.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Regresa a la lista de guías de cumplimiento de controles
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Both ids come from the labels restored in Page_Load, so the list page reopens for the
        ' same company and audit plan.
        Response.Redirect("ListarGuiasCumpControlParaResponder.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub

    ''' <summary>
    ''' Turns the raw boolean text bound into lblSi into a localized yes or no. The comparison with
    ''' "True" is case-sensitive, so any other text shows no.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRespondida As Label = CType(e.Row.FindControl("lblRespondida"), Label)
            If lblSi.Text = Boolean.TrueString Then
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the RESPONDER command is handled. Business-logic errors are shown in ucErroresLN, and
    ''' other exceptions propagate.
    ''' </summary>
    Protected Sub gvListaAmenaza_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaAmenaza.RowCommand
        Try
            If e.CommandName = "RESPONDER" Then
                ' CommandArgument carries the study-threat id. Storing it in its label lets the
                ' dropdown and save handlers use it on later postbacks.
                idEstudioAmenaza = e.CommandArgument
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                Dim datos As DsEstudioAmenaza
                Dim servicio As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
                datos = servicio.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)
                ' Heading reads, for example, "<Amenaza>: 12-description" from the first row of
                ' the loaded threat.
                lblAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & datos.TblEstudioAmenaza(0).idAmenaza & "-" & datos.TblEstudioAmenaza(0).descripcionAmenaza
                ElaborarGuiaControles(idEstudioAmenaza)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the threat list and shows the controls panel. The query uses the field
    ''' idEstudioOficinaAuditoria, which must already be set, from the query string on first load or
    ''' from its label on postback.
    ''' </summary>
    Private Sub ElaborarGuiaControles(idEstudioAmenaza As Integer)
        tblListaAmenazas.Visible = False
        btnVolverDos.Visible = True
        tblControles.Visible = True
        Dim servicio As AuditoriaSGR.IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
        Dim datos As DsGuiaAutoaseguramientoControl = servicio.ConsultarControlesDeGuiaPorIdEstudioOficinaAndIdEstudioAmenazaParaAuditoria(idEstudioOficinaAuditoria, idEstudioAmenaza)
        gvControlesRespuesta.DataSource = datos
        gvControlesRespuesta.DataBind()
    End Sub

    ''' <summary>
    ''' Builds each control row's question and response dropdown. The service is fetched for header
    ''' and footer rows too, but used only for data rows.
    ''' </summary>
    Protected Sub gvListaControles_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvControlesRespuesta.RowDataBound
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblPregunta As Label = CType(e.Row.FindControl("lblPregunta"), Label)
            Dim lblIdControl As Label = CType(e.Row.FindControl("lblIdControl"), Label)
            Dim lblDescripcionControl As Label = CType(e.Row.FindControl("lblDescripcionControl"), Label)
            Dim lblIdCargoSupervisor As Label = CType(e.Row.FindControl("lblIdCargoSupervisor"), Label)
            Dim lblNombreCargoSupervisor As Label = CType(e.Row.FindControl("lblNombreCargoSupervisor"), Label)
            Dim lblIdCargoEjecutor As Label = CType(e.Row.FindControl("lblIdCargoEjecutor"), Label)
            Dim lblNombreCargoEjecutor As Label = CType(e.Row.FindControl("lblNombreCargoEjecutor"), Label)

            ' An executor job id other than "0" marks a manual control: the question names both
            ' executor and supervisor. Otherwise it uses the automatic-control text, which has one
            ' fewer argument.
            If lblIdCargoEjecutor.Text <> "0" Then
                lblPregunta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPreguntaControlManual"), lblIdControl.Text, lblDescripcionControl.Text, lblNombreCargoEjecutor.Text, lblNombreCargoSupervisor.Text)
            Else
                lblPregunta.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPreguntaControlAutomatico"), lblIdControl.Text, lblDescripcionControl.Text, lblNombreCargoSupervisor.Text)
            End If

            Dim lblIdRespuestaEmpresa As Label = CType(e.Row.FindControl("lblIdRespuestaEmpresa"), Label)
            ' The NamingContainer of the cell is the row itself, so this is the same row as e.Row.
            Dim rowActual As GridViewRow = CType(CType(e.Row.Cells(1), DataControlFieldCell).NamingContainer, GridViewRow)

            Dim drpRespuestas As DropDownList = CType(rowActual.FindControl("drpRespuestasMonitoreo"), DropDownList)

            ' The company's response list is queried once per data row, so a grid of 20 controls
            ' makes 20 calls.
            Dim datosRespuesta As DsRespuesta = servicio.ConsultarRespuesta(idEmpresa)
            drpRespuestas.DataSource = datosRespuesta
            drpRespuestas.DataValueField = datosRespuesta.TblRespuesta.idRespuestaEmpresaColumn.ColumnName
            drpRespuestas.DataTextField = datosRespuesta.TblRespuesta.descripcionColumn.ColumnName
            drpRespuestas.DataBind()
            ' The empty entry added here is what both change and save handlers treat as "no
            ' answer" by testing SelectedIndex <= 0.
            WebCambios.adicionaVacioADropDown(drpRespuestas)
            ' Preselects a stored answer. If its id is not in the list, setting SelectedValue
            ' throws, the error is swallowed, and the default item stays selected.
            If lblIdRespuestaEmpresa.Text <> "" Then
                Try
                    drpRespuestas.SelectedValue = lblIdRespuestaEmpresa.Text
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves or routes one control's answer when its dropdown changes; the guide id and comment are
    ''' read from the same grid row as the dropdown.
    ''' </summary>
    Protected Sub drpRespuestasMonitoreo_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim dropDown As DropDownList = CType(sender, DropDownList)
        Dim idRespuestaEmpresa As Integer
        Dim lblIdGuia As Label
        Dim row As GridViewRow = CType(dropDown.NamingContainer, GridViewRow)
        lblIdGuia = CType(row.FindControl("lblIdGuia"), Label)
        Dim txtComentario As TextBox = CType(row.FindControl("txtComentario"), TextBox)
        ' Choosing the empty entry does nothing, so clearing an answer here is never persisted.
        If dropDown.SelectedIndex <= 0 Then
            Return
        End If

        idRespuestaEmpresa = CType(dropDown.SelectedValue, Integer)

        Dim datosRespuesta As DsRespuesta
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        datosRespuesta = servicio.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        Dim valorRespuesta As Integer

        ' Only the first row of the looked-up response is used for its numeric value.
        valorRespuesta = datosRespuesta.TblRespuesta(0).valorRespuesta

        ' Any value other than 5 leaves the page for the noncompliance-reason screen. It passes
        ' the guide id, response id, URL-encoded comment and Opcion=1, and the answer is not saved
        ' here.
        If valorRespuesta <> 5 Then
            Response.Redirect("SeleccionarMotIncumplimientoSGR.aspx?IdGuia=" & lblIdGuia.Text & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(txtComentario.Text) & "&Opcion=" & 1)
        Else ' GUARDAR DIRECTAMENTE LA RESPUESTA
            Dim servicioAuditoria As AuditoriaSGR.IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), AuditoriaSGR.IAuditoriaSGR)
            ' A value of 5 is stored immediately with the row's current comment. The guide id text
            ' is converted implicitly to Integer by the call.
            servicioAuditoria.GuardarRespuestaDePreguntaGuiaCumplControlSGR(lblIdGuia.Text, idRespuestaEmpresa, txtComentario.Text)
            row.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Collects every data row into one dataset and saves them in a single call. On success it
    ''' returns to the threat list; on a business error it stays on the controls with the errors
    ''' shown.
    ''' </summary>
    Protected Sub btnVolverDos_Click(sender As Object, e As EventArgs) Handles btnVolverDos.Click

        Dim dsGuiaAutoAsegControl As New Com.Alvozo.LogicaNegocio.DsGuiaAutoaseguramientoControl
        Dim contador As Integer = 0
        ' Rows are only added inside this loop, so contador always equals the index of the row
        ' just added, for example 0 for the first control and 1 for the second.
        For Each rowActual As GridViewRow In Me.gvControlesRespuesta.Rows

            If rowActual.RowType = DataControlRowType.DataRow Then
                Dim drpRespuestas As DropDownList = CType(rowActual.FindControl("drpRespuestasMonitoreo"), DropDownList)
                Dim lblIdGuia As Label = CType(rowActual.FindControl("lblIdGuia"), Label)
                Dim txtComentario As TextBox = CType(rowActual.FindControl("txtComentario"), TextBox)
                Dim lblIdEstudioAmenazaArea As Label = CType(rowActual.FindControl("lblIdEstudioAmenazaArea"), Label)
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl.AddTblGuiaAutoaseguramientoControlRow(dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl.NewTblGuiaAutoaseguramientoControlRow)
                ' A row left on the empty entry is saved with response id 0 rather than skipped.
                If drpRespuestas.SelectedIndex > 0 Then
                    dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idRespuestaEmpresa = CInt(drpRespuestas.SelectedValue)
                Else
                    dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idRespuestaEmpresa = 0
                End If
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idGuiaCumplControlAud = CType(lblIdGuia.Text, Integer)
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).comentario = txtComentario.Text
                ' The threat, office-audit and area ids come from the fields Page_Load restored
                ' from the labels, so they are the same for every row.
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idEstudioAmenaza = idEstudioAmenaza
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idEstudioOficinaAuditoria = idEstudioOficinaAuditoria
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idEstudioArea = idEstudioArea
                ' These conversions run outside the Try below, so non-numeric id text throws
                ' instead of reaching ucErroresLN.
                dsGuiaAutoAsegControl.TblGuiaAutoaseguramientoControl(contador).idEstudioAmenazaArea = CInt(lblIdEstudioAmenazaArea.Text)
                contador += 1
            End If
        Next
        Dim servicio As IAuditoriaSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR), IAuditoriaSGR)
        Try
            servicio.GuardarEvaluacionAuditoriaCumplimientoControlesPorAmenaza(dsGuiaAutoAsegControl)

            tblListaAmenazas.Visible = True
            tblControles.Visible = False
            btnVolverDos.Visible = False
            ' Rebinding the threat grid refreshes its answered yes/no column after the save.
            ConsultarAmenazasDeGuia(idEstudioOficinaAuditoria)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

End Class
