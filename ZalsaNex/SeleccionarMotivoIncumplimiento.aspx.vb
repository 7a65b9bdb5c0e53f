Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Public Class SeleccionarMotivoIncumplimiento
    Inherits BasePage

    ''' <summary>
    ''' A new page instance serves each request, so these start at 0 or Nothing on a postback and
    ''' hold real values only after InicializarVariables copies them from the labels.
    ''' </summary>
    Private idEstudioOficina, idEstudioAmenaza, idMonitoreo, idGuia, idRespuestaEmpresa, idEstudioArea As Integer
    Private comentario As String

#Region "Metodos Sobrecargados"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InicializarVariables()
    End Sub

#End Region

#Region "Métodos Propios"
    ''' <summary>
    ''' Called on every load, so the ids are ready before any button or grid event handler runs.
    ''' </summary>
    Private Sub InicializarVariables()
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdGuia")) Then
                ' The request value is a string that is implicitly converted to Integer, so a
                ' non-numeric IdGuia throws here.
                idGuia = Request("IdGuia")
                CargarDatosGuia(idGuia)
            End If
            If Not IsNothing(Request("IdRespuestaEmpresa")) Then
                idRespuestaEmpresa = Request("IdRespuestaEmpresa")
            End If
            If Not IsNothing(Request("txtComentario")) Then
                comentario = Request("txtComentario")
            End If
            ' Without IdGuia, CargarDatosGuia is skipped and the label gets "0", so later requests
            ' read idGuia as 0.
            lblIdGuia.Text = idGuia
            lblIdRespuestaEmpresa.Text = idRespuestaEmpresa
            ' The comment is stored HTML-encoded in the label and decoded when read back, e.g.
            ' "a<b" becomes "a&lt;b" and returns as "a<b".
            lblComentario.Text = Server.HtmlEncode(comentario)
        End If

        ' Runs on the first request too, where it rereads the values just written; an empty label
        ' leaves its field at the default 0.
        If lblIdGuia.Text <> "" Then
            idGuia = lblIdGuia.Text
        End If
        If lblIdEstudioOficina.Text <> "" Then
            idEstudioOficina = lblIdEstudioOficina.Text
        End If
        If lblIdEstudioAmenaza.Text <> "" Then
            idEstudioAmenaza = lblIdEstudioAmenaza.Text
        End If
        If lblIdMonitoreo.Text <> "" Then
            idMonitoreo = lblIdMonitoreo.Text
        End If
        If lblIdRespuestaEmpresa.Text <> "" Then
            idRespuestaEmpresa = lblIdRespuestaEmpresa.Text
        End If
        If lblIdEstudioArea.Text <> "" Then
            idEstudioArea = lblIdEstudioArea.Text
        End If
        If lblComentario.Text <> "" Then
            comentario = Server.HtmlDecode(lblComentario.Text)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Only the first returned row is read, so an empty result throws. The four ids must be set
    ''' before the two calls at the end, which read idMonitoreo and idEstudioOficina.
    ''' </summary>
    Private Sub CargarDatosGuia(ByVal idGuia As Integer)
        Dim ds As DsGuiaAutoaseguramientoControl
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaSiete = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        ds = logicaNegocio.ConsultarFilaGuiaPoridGuia(idGuia)
        idMonitoreo = ds.TblGuiaAutoaseguramientoControl(0).idMonitoreo
        lblIdMonitoreo.Text = idMonitoreo
        idEstudioOficina = ds.TblGuiaAutoaseguramientoControl(0).idEstudioOficina
        lblIdEstudioOficina.Text = idEstudioOficina
        idEstudioAmenaza = ds.TblGuiaAutoaseguramientoControl(0).idEstudioAmenaza
        lblIdEstudioAmenaza.Text = idEstudioAmenaza
        idEstudioArea = ds.TblGuiaAutoaseguramientoControl(0).idEstudioArea
        lblIdEstudioArea.Text = idEstudioArea
        CargarMotivosIncumplimiento(idMonitoreo)
        consultarIdentificadorEstudio(idEstudioOficina)

    End Sub

#Region "Métodos para Grilla Motivos de Incumplimiento"

    ''' <summary>
    ''' The query also uses the field idGuia, which must already be set. With no rows the grid is
    ''' hidden, so GuardarSeleccion later finds no rows and raises the required-selection error.
    ''' </summary>
    Private Sub CargarMotivosIncumplimiento(ByVal idMonitoreo As Integer)

        Dim ds As DsMotivoIncumplimiento
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaSiete = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        ds = logicaNegocio.ConsultarMotivosPorIdGuiaAndIdMonitoreo(idGuia, idMonitoreo)

        If ds.Tables(0).Rows.Count <= 0 Then
            gvListaMotivos.Visible = False
        Else
            gvListaMotivos.DataSource = ds
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' A label value other than "0" means the reason is already linked to the office, so its box
    ''' starts checked.
    ''' </summary>
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkMotivo As CheckBox = CType(e.Row.FindControl("chkMotivo"), CheckBox)
            Dim lblIdOficinaMotivoIncumplimiento As Label = CType(e.Row.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)
            If lblIdOficinaMotivoIncumplimiento.Text <> "0" Then
                chkMotivo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Response.Redirect ends the response by default, so code after each redirect never runs. Only
    ''' ExceptionLogicaNegocio is caught and shown in the error control.
    ''' </summary>
    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaSiete
        Try
            If (e.CommandName = "EDITAR") Then
                Dim idMotivoIncumplimiento As Integer = e.CommandArgument
                Response.Redirect("EditarMotivoIncumplimiento.aspx?idMotivoIncumplimiento=" & idMotivoIncumplimiento & "&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(comentario))
            ElseIf (e.CommandName = "ELIMINAR") Then
                Dim idMotivoIncumplimiento As Integer = e.CommandArgument
                logicaNegocio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
                logicaNegocio.EliminarMotivoIncumplimiento(idMotivoIncumplimiento)
                ' After deleting, the page is requested again with the same guide, response and
                ' comment, so the grid reloads without the removed reason.
                Response.Redirect("SeleccionarMotivoIncumplimiento.aspx?&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(comentario))
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

#End Region

#Region "BOTONES"
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarMotivoIncumplimiento.aspx?&IdGuia=" & idGuia & "&IdRespuestaEmpresa=" & idRespuestaEmpresa & "&txtComentario=" & Server.UrlEncode(comentario))
    End Sub

    ''' <summary>
    ''' GuardarSeleccion runs first, so if nothing is checked it throws and neither save call runs.
    ''' The answer is saved with the comment decoded from the label.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaSiete = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)

        Dim ds As New DsMotivoIncumplimiento
        Try
            ds = GuardarSeleccion()
            logicaNegocio.GuardarRelacionOficinaMotivoIncumplimiento(ds)
            logicaNegocio.GuardarRespuestaDePreguntaGuia(idGuia, idRespuestaEmpresa, Server.HtmlDecode(lblComentario.Text))
            Response.Redirect("ResponderGuia.aspx?IdEstudioOficina=" & idEstudioOficina & "&IdMonitoreo=" & idMonitoreo & "&IdEstudioAmenaza=" & idEstudioAmenaza)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A row is sent when it is checked or already linked, so an unticked linked reason goes out
    ''' with seleccionado False. For example, rows A (checked, label "0"), B (unchecked, label "7")
    ''' and C (unchecked, "0") give two rows: A with id 0 and True, B with id 7 and False. The
    ''' checked count is 1, so there is no error.
    ''' </summary>
    Private Function GuardarSeleccion() As DsMotivoIncumplimiento

        Dim ds As New DsMotivoIncumplimiento
        Dim checkBoxControl As CheckBox
        Dim exceptionLN As New ExceptionLogicaNegocio
        Dim errorLogicaNegocio As ErrorLogicaNegocio
        Dim cont As Integer = 0
        Dim contAjaxCheked As Integer = 0
        Dim lblIdOficinaMotivoIncumplimiento As Label
        For Each rowItem As GridViewRow In gvListaMotivos.Rows
            If rowItem.RowType = DataControlRowType.DataRow Then
                checkBoxControl = CType(rowItem.FindControl("chkMotivo"), CheckBox)
                lblIdOficinaMotivoIncumplimiento = CType(rowItem.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)
                If checkBoxControl.Checked = True Or lblIdOficinaMotivoIncumplimiento.Text <> "0" Then
                    ' Rows are appended in grid order, so cont always indexes the row just added.
                    ds.TblMotivoIncumplimiento.AddTblMotivoIncumplimientoRow(ds.TblMotivoIncumplimiento.NewTblMotivoIncumplimientoRow)
                    If lblIdOficinaMotivoIncumplimiento.Text <> "0" Then
                        ds.TblMotivoIncumplimiento(cont).idOficinaMotivoIncumplimiento = CInt(lblIdOficinaMotivoIncumplimiento.Text)
                    Else
                        ds.TblMotivoIncumplimiento(cont).idOficinaMotivoIncumplimiento = 0
                    End If

                    ' The reason id is the rendered text of the row's second cell, implicitly
                    ' converted to Integer.
                    ds.TblMotivoIncumplimiento(cont).idMotivoIncumplimiento = rowItem.Cells.Item(1).Text
                    ds.TblMotivoIncumplimiento(cont).idEstudioOficina = idEstudioOficina
                    ds.TblMotivoIncumplimiento(cont).idEstudioAmenaza = idEstudioAmenaza
                    ds.TblMotivoIncumplimiento(cont).idEstudioArea = idEstudioArea
                    ds.TblMotivoIncumplimiento(cont).idGuiaAutoaseguramientoControl = idGuia
                    ds.TblMotivoIncumplimiento(cont).idMonitoreoActual = idMonitoreo
                    ds.TblMotivoIncumplimiento(cont).seleccionado = checkBoxControl.Checked
                    cont = cont + 1
                End If

                If checkBoxControl.Checked Then
                    contAjaxCheked = contAjaxCheked + 1
                End If
            End If
        Next

        ' At least one checked box is required; the message comes from the "Idioma" global
        ' resource.
        If contAjaxCheked = 0 Then
            errorLogicaNegocio = New ErrorLogicaNegocio
            errorLogicaNegocio.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            exceptionLN.agregarError(errorLogicaNegocio)
            Throw exceptionLN
        End If
        Return ds
    End Function
#End Region

    ''' <summary>
    ''' Reads the study id from the first row for the office study, then fills the study and company
    ''' names through the stage-one service.
    ''' </summary>
    Protected Sub consultarIdentificadorEstudio(ByVal idEstudioOficina As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaSiete = _
                CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)
        Dim ds As DsEstudioOficina
        Dim idEstudio As Integer
        ds = logicaNegocio.ConsultarNombresAreaYOficina(idEstudioOficina)
        idEstudio = ds.TblEstudioOficina(0).idEstudio
        obtenerNombreEmpresaAndEstudio(idEstudio)
    End Sub

    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim logicaNegocio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        ' Only the first study row is read, so an empty result throws.
        Dim dsEstudio As DsEstudio = logicaNegocio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub

End Class
