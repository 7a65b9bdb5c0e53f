' Lists the non-compliance reasons for one guide question and lets the user mark, add, edit or
' delete them. It then saves the selection together with the question's answer and comment. Opcion
' 1 works on the control-compliance guide and Opcion 2 on the norm-compliance guide, and each mode
' uses its own service calls, id fields and return page. On the first request the page reads the
' query string, looks up the guide row to get the plan and context ids, shows the company or study
' names and binds the grid. Hidden labels keep every id between postbacks, and Page_Load copies
' them back into the fields on every request before any click or grid handler runs.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Partial Public Class SeleccionarMotIncumplimientoSGR
    Inherits BasePage

    ''' <summary>
    ''' Page fields start at zero on each request, so handlers rely on Page_Load having refilled
    ''' them from the labels.
    ''' </summary>
    Dim idEstudioOficinaAuditoria, idEstudioAmenaza, idPlanAuditoria As Integer
    Dim idGuia, idRespuestaEmpresa, idEstudioArea As Integer
    ''' <summary>
    ''' Holds the plain comment text; lblComentario stores it HTML-encoded and Page_Load decodes it
    ''' back.
    ''' </summary>
    Dim comentario As String
    ''' <summary>
    ''' Mode selector: 1 for control compliance, 2 for norm compliance; most branches below test
    ''' only for 1 and treat any other value as the norm path.
    ''' </summary>
    Dim opcion As Integer

    ''' <summary>
    ''' Filled only in mode 2, from the norm guide row.
    ''' </summary>
    Dim idCapitulo, idArea, idOficinaAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on every request so an error from an earlier postback does not stay visible; only
        ' the Catch blocks show it again.
        ucErroresLN.Visible = False
        ' The query string is read only on the first request; postbacks depend on the labels
        ' written below.
        If IsPostBack = False Then
            If Not IsNothing(Request("Opcion")) Then
                ' The query string value is converted to Integer implicitly; any value other than
                ' 1 or 2 leaves lblRuta unchanged.
                opcion = Request("Opcion")
                If opcion = 1 Then
                    Me.lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblSelMotivoIncumControl"))
                ElseIf opcion = 2 Then
                    Me.lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblSelMotivoIncumNormaSGR"))
                End If
            End If
            'Pregunta
            If Not IsNothing(Request("IdGuia")) Then
                idGuia = Request("IdGuia")
                ' Runs after opcion is set because CargarDatosGuia branches on it; without IdGuia
                ' the context labels stay empty and the grid is never bound.
                CargarDatosGuia(idGuia)
            End If

            'Respuesta
            If Not IsNothing(Request("IdRespuestaEmpresa")) Then
                idRespuestaEmpresa = Request("IdRespuestaEmpresa")
            End If

            'Comentario
            If Not IsNothing(Request("txtComentario")) Then
                comentario = Request("txtComentario")
            End If

            ' Stores the values in labels so they survive postbacks; the comment is encoded, so
            ' "a<b" is stored as "a&lt;b".
            Me.lblIdGuia.Text() = idGuia
            Me.lblIdRespuestaEmpresa.Text() = idRespuestaEmpresa
            Me.lblComentario.Text() = Server.HtmlEncode(comentario)
            Me.lblOpcion.Text = opcion
        End If

        ' Runs on every request, the first included; each empty label leaves its field at 0.
        If Not Me.lblIdGuia.Text() = "" Then
            idGuia = CInt(Me.lblIdGuia.Text)
        End If

        ' The context labels from here on are written only by CargarDatosGuia, and only those for
        ' the active mode get a value.
        If Not Me.lblIdEstudioOficinaAuditoria.Text = "" Then
            idEstudioOficinaAuditoria = CInt(Me.lblIdEstudioOficinaAuditoria.Text)
        End If

        If Not Me.lblIdEstudioAmenaza.Text = "" Then
            idEstudioAmenaza = CInt(Me.lblIdEstudioAmenaza.Text)
        End If

        If Not Me.lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If

        If Not Me.lblIdRespuestaEmpresa.Text = "" Then
            idRespuestaEmpresa = CInt(Me.lblIdRespuestaEmpresa.Text)
        End If

        If Not Me.lblIdEstudioArea.Text = "" Then
            idEstudioArea = CInt(Me.lblIdEstudioArea.Text)
        End If

        If Not Me.lblComentario.Text = "" Then
            ' Reverses the encoding done on the first load, turning "a&lt;b" back into "a<b".
            comentario = Server.HtmlDecode(Me.lblComentario.Text)
        End If

        If Not Me.lblOpcion.Text = "" Then
            opcion = CInt(Me.lblOpcion.Text)
        End If

        If Not Me.lblIdArea.Text = "" Then
            idArea = CInt(Me.lblIdArea.Text)
        End If

        If Not Me.lblIdCapitulo.Text = "" Then
            idCapitulo = CInt(Me.lblIdCapitulo.Text)
        End If

        If Not Me.lblIdOficinaAuditoria.Text = "" Then
            idOficinaAuditoria = CInt(Me.lblIdOficinaAuditoria.Text)
        End If


    End Sub

    ''' <summary>
    ''' Loads the guide row for the active mode, copies its ids into fields and labels, shows the
    ''' names, then binds the reasons; only row 0 of each result is read, so an empty result fails
    ''' on that index.
    ''' </summary>
    Private Sub CargarDatosGuia(ByVal idGuia As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' The control guide supplies the plan, office-study, threat-study and area-study ids that
        ' GuardarSeleccion later writes into each saved row.
        If opcion = 1 Then
            Dim ds As DsGuiaAutoaseguramientoControl = servicio.ConsultarFilaGuiaAuditoriaCumplControlPoridGuia(idGuia)

            'idPlanAuditoria
            idPlanAuditoria = ds.TblGuiaAutoaseguramientoControl(0).idPlanAuditoria
            Me.lblIdPlanAuditoria.Text() = idPlanAuditoria
            'idEstudioOficinaAuditoria
            idEstudioOficinaAuditoria = ds.TblGuiaAutoaseguramientoControl(0).idEstudioOficinaAuditoria
            Me.lblIdEstudioOficinaAuditoria.Text() = idEstudioOficinaAuditoria
            'idEstudioAmenaza
            idEstudioAmenaza = ds.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza
            Me.lblIdEstudioAmenaza.Text() = idEstudioAmenaza
            idEstudioArea = ds.TblGuiaAutoaseguramientoControl(0).idEstudioArea
            Me.lblIdEstudioArea.Text = idEstudioArea

            ' Shows the study and company names found through the plan.
            consultarIdentificadorEstudio(idPlanAuditoria)

        ElseIf opcion = 2 Then
            ' The norm guide supplies the plan, audit office, chapter and area ids used by
            ' GuardarSeleccionParaNormas.
            Dim ds As DsGuiaGuiaCumplimientoNorma = servicio.ConsultarFilaGuiaAuditoriaCumplNormaPoridGuia(idGuia)

            idPlanAuditoria = ds.TblGuiaGuiaCumplimientoNorma(0).idPlanAuditoria
            Me.lblIdPlanAuditoria.Text() = idPlanAuditoria

            idOficinaAuditoria = ds.TblGuiaGuiaCumplimientoNorma(0).idOficinaAuditoria
            Me.lblIdOficinaAuditoria.Text = idOficinaAuditoria

            idCapitulo = ds.TblGuiaGuiaCumplimientoNorma(0).idCapitulo
            Me.lblIdCapitulo.Text = idCapitulo

            idArea = ds.TblGuiaGuiaCumplimientoNorma(0).idArea
            Me.lblIdArea.Text = idArea

            ' In this mode the company is found through the area, and no study name is shown.
            consultarEmpresa(idArea)

        End If

        ' Runs for both modes, after idPlanAuditoria has been set; if opcion is neither 1 nor 2 it
        ' is called with plan 0.
        CargarMotivosIncumplimiento(idPlanAuditoria)

    End Sub
    ''' <summary>
    ''' Uses the idGuia field rather than a parameter, so Page_Load must have set it before
    ''' CargarDatosGuia runs.
    ''' </summary>
    Private Sub CargarMotivosIncumplimiento(ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsMotivosIncumplimiento As DsMotivoIncumplimientoSgr
        If opcion = 1 Then
            dsMotivosIncumplimiento = servicio.ConsultarMotivosPorIdGuiaAndIdPlanAuditoria(idGuia, idPlanAuditoria)
        Else
            dsMotivosIncumplimiento = servicio.ConsultarMotivosPorIdGuiaAndIdPlanAuditoriaParaCumplNormas(idGuia, idPlanAuditoria)
        End If

        ' With no reasons the grid is hidden, so the save functions find no rows and raise the
        ' required-selection error.
        If dsMotivosIncumplimiento.Tables(0).Rows.Count <= 0 Then
            gvListaMotivos.Visible = False
        Else
            gvListaMotivos.DataSource = dsMotivosIncumplimiento
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A value other than "0" in lblIdOficinaMotivoIncumplimiento means the reason is already
    ''' linked, so its box starts checked; for example "15" checks the box and "0" leaves it clear.
    ''' </summary>
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkMotivo As CheckBox = CType(e.Row.FindControl("chkMotivo"), CheckBox)
            Dim lblIdOficinaMotivoIncumplimiento As Label = CType(e.Row.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)


            If Not lblIdOficinaMotivoIncumplimiento.Text = "0" Then
                chkMotivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' CommandArgument carries the reason id; both commands redirect with guide, answer, mode and
    ''' URL-encoded comment so the next page can rebuild the same state.
    ''' </summary>
    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Dim idMotivoIncumplimientoSgr As Integer
        Try

            If e.CommandName = "EDITAR" Then
                idMotivoIncumplimientoSgr = e.CommandArgument
                Response.Redirect("EditarMotivoIncSGR.aspx?IdMotivoIncumplimientoSgr=" & idMotivoIncumplimientoSgr & "&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&Opcion=" & opcion & "&txtComentario=" & Server.UrlEncode(comentario))
            ElseIf e.CommandName = "ELIMINAR" Then
                idMotivoIncumplimientoSgr = e.CommandArgument
                Dim servicio As IAuditoriaSGR
                servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
                servicio.EliminarMotivoIncumplimientoSgrParaAuditoria(idMotivoIncumplimientoSgr)
                ' After the delete the page reloads through the first-request path, so the grid is
                ' rebuilt from the service.
                Response.Redirect("SeleccionarMotIncumplimientoSGR.aspx?" & "&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&Opcion=" & opcion & "&txtComentario=" & Server.UrlEncode(comentario))
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' Opens the edit page without a reason id, to create a new reason for this guide.
        Response.Redirect("EditarMotivoIncSGR.aspx?" & "&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&Opcion=" & opcion & "&txtComentario=" & Server.UrlEncode(comentario))
    End Sub

    ''' <summary>
    ''' Saves the office–reason links first and the answer with its comment second, then returns to
    ''' the guide page of the active mode; if no box is checked, the save function throws before
    ''' either save call runs.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' This empty instance is replaced by the dataset built from the grid.
        Dim dsMotivos As New DsMotivoIncumplimientoSgr
        Try
            If opcion = 1 Then
                dsMotivos = GuardarSeleccion()
                servicio.GuardarRelacionOficinaMotivoIncumplimientoParaAuditoriaSgr(dsMotivos)
                servicio.GuardarRespuestaDePreguntaGuiaCumplControlSGR(idGuia, idRespuestaEmpresa, Server.HtmlDecode(lblComentario.Text))
                Response.Redirect("ResponderGuiaCumplControlesSGR.aspx?IdEstudioOficinaAuditoria=" & idEstudioOficinaAuditoria & "&IdPlanAuditoria=" & idPlanAuditoria & "&IdEstudioAmenaza=" & idEstudioAmenaza)
            Else
                dsMotivos = GuardarSeleccionParaNormas()
                servicio.GuardarRelacionOficinaMotivoIncumplParaAuditoriaCumplNormas(dsMotivos)
                servicio.GuardarRespuestaDePreguntaGuiaNorma(idGuia, idRespuestaEmpresa, Server.HtmlDecode(lblComentario.Text))
                Response.Redirect("ResponderGuiaCumplimientoNormas.aspx?IdOficinaAuditoria=" & idOficinaAuditoria & "&IdPlanAuditoria=" & idPlanAuditoria & "&IdCapitulo=" & idCapitulo)
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the rows to save in control mode: a row is included when it is checked or already
    ''' linked. With A checked and new (label "0"), B unchecked and linked (label "7") and C
    ''' unchecked and new, it yields A (link 0, seleccionado True) and B (link 7, seleccionado
    ''' False), and C is skipped.
    ''' </summary>
    Private Function GuardarSeleccion() As DsMotivoIncumplimientoSgr
        Dim chkMotivo As CheckBox
        Dim dataSet As New DsMotivoIncumplimientoSgr
        Dim condicionExcepcion As New ExceptionLogicaNegocio
        Dim contador As Integer = 0
        Dim contadChecksSeleccionados As Integer = 0
        Dim lblIdOficinaMotivoIncumplimiento As Label
        Dim fila As GridViewRow
        For Each fila In gvListaMotivos.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                chkMotivo = CType(fila.FindControl("chkMotivo"), CheckBox)
                lblIdOficinaMotivoIncumplimiento = CType(fila.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)
                If chkMotivo.Checked = True Or Not lblIdOficinaMotivoIncumplimiento.Text = "0" Then
                    ' Rows are addressed by index, so contador must always equal the index of the
                    ' row just added.
                    dataSet.TblMotivoIncumplimientoSgr.AddTblMotivoIncumplimientoSgrRow(dataSet.TblMotivoIncumplimientoSgr.NewTblMotivoIncumplimientoSgrRow)
                    If Not lblIdOficinaMotivoIncumplimiento.Text = "0" Then
                        dataSet.TblMotivoIncumplimientoSgr(contador).idOficinaMotIncumpAuditoria = CInt(lblIdOficinaMotivoIncumplimiento.Text)
                    Else
                        dataSet.TblMotivoIncumplimientoSgr(contador).idOficinaMotIncumpAuditoria = 0
                    End If
                    ' The reason id is read from the text of the grid's second cell, so it depends
                    ' on the grid's column order.
                    dataSet.TblMotivoIncumplimientoSgr(contador).idMotivoIncumplimientoSgr = fila.Cells(1).Text
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioOficinaAuditoria = idEstudioOficinaAuditoria
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioAmenaza = idEstudioAmenaza
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioArea = idEstudioArea
                    dataSet.TblMotivoIncumplimientoSgr(contador).idGuiaCumplControlAud = idGuia
                    dataSet.TblMotivoIncumplimientoSgr(contador).idPlanAuditoria = idPlanAuditoria
                    dataSet.TblMotivoIncumplimientoSgr(contador).seleccionado = chkMotivo.Checked
                    contador = contador + 1
                End If

                If chkMotivo.Checked Then
                    contadChecksSeleccionados = contadChecksSeleccionados + 1
                End If
            End If
        Next fila

        ' At least one checked box is required; otherwise the dataset is discarded and an
        ' exception with the resource message is thrown.
        If contadChecksSeleccionados = 0 Then
            Dim errorLN As New ErrorLogicaNegocio
            errorLN.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            condicionExcepcion.agregarError(errorLN)
            Throw condicionExcepcion
        End If

        Return dataSet
    End Function

    ''' <summary>
    ''' Same selection rules as GuardarSeleccion, but it writes the norm-mode ids into the same
    ''' columns: audit office into idEstudioOficinaAuditoria, chapter into idEstudioAmenaza and area
    ''' into idEstudioArea.
    ''' </summary>
    Private Function GuardarSeleccionParaNormas() As DsMotivoIncumplimientoSgr
        Dim chkMotivo As CheckBox
        Dim dataSet As New DsMotivoIncumplimientoSgr
        Dim condicionExcepcion As New ExceptionLogicaNegocio
        Dim contador As Integer = 0
        Dim contadChecksSeleccionados As Integer = 0
        Dim lblIdOficinaMotivoIncumplimiento As Label
        Dim fila As GridViewRow
        For Each fila In gvListaMotivos.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                chkMotivo = CType(fila.FindControl("chkMotivo"), CheckBox)
                lblIdOficinaMotivoIncumplimiento = CType(fila.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)
                If chkMotivo.Checked = True Or Not lblIdOficinaMotivoIncumplimiento.Text = "0" Then
                    dataSet.TblMotivoIncumplimientoSgr.AddTblMotivoIncumplimientoSgrRow(dataSet.TblMotivoIncumplimientoSgr.NewTblMotivoIncumplimientoSgrRow)
                    If Not lblIdOficinaMotivoIncumplimiento.Text = "0" Then
                        dataSet.TblMotivoIncumplimientoSgr(contador).idOficinaMotIncumpAuditoria = CInt(lblIdOficinaMotivoIncumplimiento.Text)
                    Else
                        dataSet.TblMotivoIncumplimientoSgr(contador).idOficinaMotIncumpAuditoria = 0
                    End If
                    dataSet.TblMotivoIncumplimientoSgr(contador).idMotivoIncumplimientoSgr = fila.Cells(1).Text
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioOficinaAuditoria = idOficinaAuditoria
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioAmenaza = idCapitulo
                    dataSet.TblMotivoIncumplimientoSgr(contador).idEstudioArea = idArea
                    dataSet.TblMotivoIncumplimientoSgr(contador).idGuiaCumplControlAud = idGuia
                    dataSet.TblMotivoIncumplimientoSgr(contador).idPlanAuditoria = idPlanAuditoria
                    dataSet.TblMotivoIncumplimientoSgr(contador).seleccionado = chkMotivo.Checked
                    contador = contador + 1
                End If

                If chkMotivo.Checked Then
                    contadChecksSeleccionados = contadChecksSeleccionados + 1
                End If
            End If
        Next fila

        If contadChecksSeleccionados = 0 Then
            Dim errorLN As New ErrorLogicaNegocio
            errorLN.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            condicionExcepcion.agregarError(errorLN)
            Throw condicionExcepcion
        End If

        Return dataSet
    End Function

    ''' <summary>
    ''' Goes from plan to study id using the first returned row, then shows that study's names.
    ''' </summary>
    Protected Sub consultarIdentificadorEstudio(ByVal idPlanAuditoria As Integer)
        Dim servicio As IAuditoriaSGR
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsEst As DsEstudioAuditoria = servicio.ConsultarSeleccionEstudioParaVerificarCumplimientoControles(idPlanAuditoria)
        Dim idEstudio As Integer = dsEst.TblEstudioAuditoria(0).idEstudio
        obtenerNombreEmpresaAndEstudio(idEstudio)
    End Sub

    ''' <summary>
    ''' Shows the study and company names from the first row returned for the study.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = servicio.CargarEstudio(idEstudio)
        Me.lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Goes from area to company id using the first area row, and hides lblEstudio because this
    ''' mode has no study to show.
    ''' </summary>
    Protected Sub consultarEmpresa(ByVal idArea As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dataSet As DsAreaOrganizacional
        dataSet = servicio.CargarAreaOrganizacional(idArea)
        CargarNombreEmpresa(dataSet.TblAreaOrganizacional.Item(0).idEmpresa)
        Me.lblEstudio.Visible = False
    End Sub

    ''' <summary>
    ''' Sets only the company name, from the first company row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dt As DsEmpresa
        dt = servicio.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dt.tblEmpresa(0).nombreEmpresa
    End Sub

End Class
