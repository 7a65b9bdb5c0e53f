Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.LocalizadorServicios
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web
Imports System.Data

Partial Public Class ResponderGuiaCumplimientoNormas
    Inherits BasePage

#Region "Variables"
    ''' <summary>
    ''' Page fields start at zero on every request; Page_Load refills them from the hidden labels so
    ''' that postback handlers, which run after Load, see the values from the first request.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idOficinaAuditoria As Integer
    ''' <summary>
    ''' Used only when the answers are saved and in the back-button redirect; it comes from the
    ''' query string and is never looked up from a service.
    ''' </summary>
    Dim idPlanAuditoria As Integer
    ''' <summary>
    ''' Not read from the query string; ConsultarNombresAreaYOficina fills it from the office
    ''' record.
    ''' </summary>
    Dim idArea As Integer
    Dim idCapitulo As Integer

#End Region

#Region "Metodos"
    ''' <summary>
    ''' On the first request the ids come from the query string and the data is loaded. They are
    ''' then written to hidden labels so they survive postbacks. Every request, including the first,
    ''' reads the labels back into the fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If IsPostBack = False Then
            ' This block must run before the chapter block: ElaborarGuiaDeNormas reads the
            ' idOficinaAuditoria field, and the norms grid needs idEmpresa, which
            ' ConsultarNombresAreaYOficina sets.
            If Not IsNothing(Request("IdOficinaAuditoria")) Then
                idOficinaAuditoria = CInt(Request("IdOficinaAuditoria"))
                ConsultarNombresAreaYOficina(idOficinaAuditoria)
                ConsultarCapitulosDeGuia(idOficinaAuditoria)
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = CInt(Request("IdPlanAuditoria"))
            End If
            ' With IdCapitulo in the query string, the page opens straight on that chapter's norms
            ' instead of the chapter list.
            If Not IsNothing(Request("IdCapitulo")) Then
                idCapitulo = CInt(Request("IdCapitulo"))
                ElaborarGuiaDeNormas(idCapitulo)
            End If
            ' A missing query parameter leaves its field at 0, so its label holds "0", not an
            ' empty string. For example, with no IdPlanAuditoria, lblIdPlanAuditoria.Text becomes
            ' "0" and is read back as 0 on postback.
            lblIdEmpresa.Text = CStr(idEmpresa)
            lblIdOficinaAuditoria.Text = CStr(idOficinaAuditoria)
            lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
            lblIdArea.Text = CStr(idArea)
            lblIdCapitulo.Text = CStr(idCapitulo)
        End If
        ' The empty-string checks only matter if a label was never written; after the first
        ' request each label holds at least "0".
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = CInt(lblIdPlanAuditoria.Text)
        End If
        If lblIdOficinaAuditoria.Text <> "" Then
            idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdCapitulo.Text <> "" Then
            idCapitulo = CInt(lblIdCapitulo.Text)
        End If
    End Sub


    ''' <summary>
    ''' Reads only the first row of the result, so the office id must match at least one record.
    ''' Besides filling the area and office captions, it sets idEmpresa and idArea and their hidden
    ''' labels, and it loads the company name.
    ''' </summary>
    Private Sub ConsultarNombresAreaYOficina(ByVal idOficinaAuditoria As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        Dim dsOficinas As Com.Alvozo.LogicaNegocio.DsOficinaAuditoria = servicio.ConsultarNombresAreaYOficinaParaAudCumplNormas(idOficinaAuditoria)

        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & " " & dsOficinas.TblOficinaAuditoria(0).idArea & ":  " & dsOficinas.TblOficinaAuditoria(0).nombreArea
        ' The office caption is shown only for offices flagged as created by a user; otherwise
        ' only the area caption appears.
        If dsOficinas.TblOficinaAuditoria(0).creadaPorUsuario = True Then
            lblOficina.Text = GetGlobalResourceObject("Idioma", "lblOficina") & " " & dsOficinas.TblOficinaAuditoria(0).idOficina & ":  " & dsOficinas.TblOficinaAuditoria(0).nombreOficina
        Else
            lblOficina.Visible = False
        End If

        idEmpresa = dsOficinas.TblOficinaAuditoria(0).idEmpresa
        lblIdEmpresa.Text = CStr(idEmpresa)
        CargarNombreEmpresa(idEmpresa)
        idArea = dsOficinas.TblOficinaAuditoria(0).idArea
        lblIdArea.Text = CStr(idArea)
    End Sub

    ''' <summary>
    ''' Shows the name from the first company row returned for the given id.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As Com.Alvozo.LogicaNegocio.DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresas.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' An empty chapter list hides the grid and its heading and shows the not-audited message. A
    ''' non-empty list binds the grid, which raises gvListaCapitulos_RowDataBound for each row.
    ''' </summary>
    Private Sub ConsultarCapitulosDeGuia(ByVal idOficinaAuditoria As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        Dim dsCapitulos As Com.Alvozo.LogicaNegocio.DsCapituloOficinaAuditoria = servicio.ConsultarCapitulosDeGuiaPorOficinaParaAuditoriaCumplNormas(idOficinaAuditoria)
        If dsCapitulos.TblCapituloOficinaAuditoria.Count <> 0 Then
            lblOficinaNoAuditada.Visible = False
            gvListaCapitulos.DataSource = dsCapitulos
            gvListaCapitulos.DataBind()
        Else
            lblOficinaNoAuditada.Visible = True
            lblCapitulos.Visible = False
            gvListaCapitulos.Visible = False
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids used here are the ones Page_Load restored from the hidden labels.
        Response.Redirect("ListarGuiasCumplNormasParaResponder.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
    End Sub

    ''' <summary>
    ''' Turns the hidden boolean text of each chapter row into the localized yes or no word. The
    ''' comparison is against Boolean.TrueString, so only the exact text "True" counts as answered.
    ''' </summary>
    Protected Sub gvListaCapitulos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaCapitulos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRespondida As Label = CType(e.Row.FindControl("lblRespondida"), Label)
            If (lblSi.Text = Boolean.TrueString) Then
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The command argument carries the chapter id. It is saved to lblIdCapitulo so that
    ''' btnVolverDos_Click can later stamp the saved rows with it. Only business-layer exceptions
    ''' are caught and shown in ucErroresLN; other exceptions propagate.
    ''' </summary>
    Protected Sub gvListaCapitulos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCapitulos.RowCommand
        Try
            If e.CommandName = "RESPONDER" Then
                idCapitulo = CInt(e.CommandArgument)
                lblIdCapitulo.Text = CStr(idCapitulo)
                ' The clicking LinkButton's naming container is the grid row, which supplies the
                ' chapter number and description for the heading.
                Dim btn As LinkButton = e.CommandSource()
                Dim fila As GridViewRow = btn.NamingContainer
                Dim lblIdCapituloFila As Label = CType(fila.FindControl("lblIdCapitulo"), Label)
                Dim lblDescripcionCapitulo As Label = CType(fila.FindControl("lblDescripcionCapitulo"), Label)
                lblCapitulo.Text = GetGlobalResourceObject("Idioma", "lblCapitulo") & ": " & lblIdCapituloFila.Text & "-" & lblDescripcionCapitulo.Text
                ElaborarGuiaDeNormas(idCapitulo)
            End If
        Catch Exc As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(Exc)
        End Try
    End Sub

    ''' <summary>
    ''' Switches the page from the chapter list to the norms table and binds the norms for this
    ''' chapter. The office comes from the idOficinaAuditoria field, not from a parameter, so the
    ''' field must already be set.
    ''' </summary>
    Private Sub ElaborarGuiaDeNormas(ByVal idCapitulo As Integer)
        tblListaCapitulos.Visible = False
        btnVolverDos.Visible = True
        tblNormas.Visible = True
        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        Dim dsGuiaNormasAMostrar As Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma = servicio.ConsultarNormasDeGuiaPorOficinaAndCapituloParaAuditoriaCumplNormas(idOficinaAuditoria, idCapitulo)
        gvNormasRespuesta.DataSource = dsGuiaNormasAMostrar
        gvNormasRespuesta.DataBind()
    End Sub

    ''' <summary>
    ''' Runs for header, data and footer rows; only data rows are filled. For each data row it
    ''' builds the question text and loads the company's answer options into that row's drop-down.
    ''' It calls ConsultarRespuesta once per data row.
    ''' </summary>
    Protected Sub gvNormasRespuesta_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvNormasRespuesta.RowDataBound
        Dim configuracionElemento As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblPreguntasTemp As Label = CType(e.Row.FindControl("lblPregunta"), Label)
            Dim lblIdNorma As Label = CType(e.Row.FindControl("lblIdNorma"), Label)
            Dim lblDescripcionNorma As Label = CType(e.Row.FindControl("lblDescripcionNorma"), Label)
            ' The localized pattern receives the norm id as {0} and its description as {1}.
            lblPreguntasTemp.Text = String.Format(GetGlobalResourceObject("Idioma", "lblPreguntaCumplNorma"), lblIdNorma.Text, lblDescripcionNorma.Text)

            Dim lblIdRespuestaEmpresa As Label = CType(e.Row.FindControl("lblIdRespuestaEmpresa"), Label)

            Dim tempFila As GridViewRow = e.Row.Cells(1).NamingContainer
            Dim drp_Temp As DropDownList = tempFila.FindControl("drpRespuestas")
            Dim dsRespuesta As Com.Alvozo.LogicaNegocio.DsRespuesta = configuracionElemento.ConsultarRespuesta(idEmpresa)
            drp_Temp.DataSource = dsRespuesta
            drp_Temp.DataValueField = dsRespuesta.TblRespuesta.idRespuestaEmpresaColumn.ColumnName
            drp_Temp.DataTextField = dsRespuesta.TblRespuesta.descripcionColumn.ColumnName
            drp_Temp.DataBind()
            ' The handlers treat a SelectedIndex of 0 or less as "no answer", so the extra empty
            ' entry is expected at index 0.
            WebCambios.adicionaVacioADropDown(drp_Temp)
            ' Preselects the stored answer. An id that is not in the list makes SelectedValue
            ' throw; the exception is swallowed, leaving the default selection.
            If lblIdRespuestaEmpresa.Text <> "" Then
                Try
                    drp_Temp.SelectedValue = lblIdRespuestaEmpresa.Text
                Catch ex As System.Exception

                End Try
            End If

        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it is bound by name from the grid's drop-downs. It
    ''' acts on the row that owns the changed drop-down.
    ''' </summary>
    Protected Sub drpRespuestas_OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim DropDown As DropDownList = CType(sender, DropDownList)
        Dim fila As GridViewRow = CType(DropDown.NamingContainer, GridViewRow)

        Dim lblIdGuia As Label = CType(fila.FindControl("lblIdGuia"), Label)
        Dim txtComentario As TextBox = CType(fila.FindControl("txtComentario"), TextBox)
        ' Choosing the blank entry (index 0) or having no selection (index -1) saves nothing.
        If DropDown.SelectedIndex <= 0 Then
            Return
        End If
        Dim idRespuestaEmpresa As Integer = CInt(DropDown.SelectedValue)
        Dim configuracionElemento As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsRespuestaTemp As Com.Alvozo.LogicaNegocio.DsRespuesta = configuracionElemento.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        Dim valorRespuesta As Integer = dsRespuestaTemp.TblRespuesta(0).valorRespuesta
        ' The answer's valorRespuesta decides the path. With 5, the answer and comment are saved
        ' at once and focus returns to the row. With any other value, for example 3, the user is
        ' sent to SeleccionarMotIncumplimientoSGR.aspx. That request carries the guide id, the
        ' answer id, the URL-encoded comment and Opcion=2.
        If valorRespuesta <> 5 Then
            Response.Redirect("SeleccionarMotIncumplimientoSGR.aspx?IdGuia=" & lblIdGuia.Text & "&IdRespuestaEmpresa=" & CStr(idRespuestaEmpresa) & "&txtComentario=" & HttpUtility.UrlEncode(txtComentario.Text) & "&Opcion=" & CStr(2))
        Else
            Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
            servicio.GuardarRespuestaDePreguntaGuiaNorma(CInt(lblIdGuia.Text), idRespuestaEmpresa, txtComentario.Text)
            fila.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Collects every norm row into a new dataset and saves the whole chapter in one service call.
    ''' The save runs even when no answers were chosen. i tracks the index of the row just added,
    ''' because header and footer rows are skipped and the count of added rows lags the grid index.
    ''' </summary>
    Protected Sub btnVolverDos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolverDos.Click
        Dim dsGuiaCumplimientoNormas As New Com.Alvozo.LogicaNegocio.DsGuiaGuiaCumplimientoNorma
        Dim i As Integer = 0
        For Each fila As GridViewRow In gvNormasRespuesta.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                Dim drpRespuestasTemp As DropDownList = CType(fila.FindControl("drpRespuestas"), DropDownList)

                Dim lblIdGuia As Label = CType(fila.FindControl("lblIdGuia"), Label)

                Dim txtComentario As TextBox = CType(fila.FindControl("txtComentario"), TextBox)

                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma.AddTblGuiaGuiaCumplimientoNormaRow(dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma.NewTblGuiaGuiaCumplimientoNormaRow)
                ' A blank selection is sent as answer id 0.
                If drpRespuestasTemp.SelectedIndex > 0 Then
                    dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idRespuestaEmpresa = CInt(drpRespuestasTemp.SelectedValue)
                Else
                    dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idRespuestaEmpresa = 0
                End If
                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idGuiaCumplimientoNorma = CInt(lblIdGuia.Text)

                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).comentario = txtComentario.Text
                ' The chapter, office and area come from the fields that Page_Load restored from
                ' the hidden labels.
                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idCapitulo = idCapitulo
                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idOficinaAuditoria = idOficinaAuditoria
                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(i).idArea = idArea
                dsGuiaCumplimientoNormas.TblGuiaGuiaCumplimientoNorma(0).idPlanAuditoria = idPlanAuditoria
                i = i + 1
            End If
        Next

        Dim servicio As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        Try
            ' The page returns to the chapter list and reloads it, refreshing the answered column,
            ' only after a successful save. On a business exception the norms stay visible with
            ' the errors shown.
            servicio.GuardarEvaluacionAuditoriaCumplNormasPorCapituloParaSGR(dsGuiaCumplimientoNormas)
            tblListaCapitulos.Visible = True
            tblNormas.Visible = False
            btnVolverDos.Visible = False
            ConsultarCapitulosDeGuia(idOficinaAuditoria)
        Catch Exc As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(Exc)
        End Try
    End Sub

#End Region

End Class
