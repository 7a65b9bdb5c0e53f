' Lists the non-compliance reasons for one guide question, lets the user check the ones that
' apply, and saves them together with the company response and comment before returning to the
' guide-answering page. On first load it reads the guide, response and comment from the request
' and loads the guide row to get the monitoring, office, critical activity and area ids. It then
' binds the reason grid and shows the company name. Each id is parked in a label, so on postbacks
' Page_Load copies them back into the fields that the grid and button handlers use.
#Region "Referencias"

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Imports System.Web.UI.WebControls

#End Region

Public Class SeleccionarMotIncumplimientoBcp
    Inherits BasePage

#Region "Atributos"

    ''' <summary>
    ''' A new page instance is created for each request, so these fields start at zero or Nothing
    ''' every time and are only filled again from the request or the labels in Page_Load.
    ''' </summary>
    Dim idOficina As Integer
    Dim idActividadCritica As Integer
    Dim idMonitoreoBcp As Integer
    Dim idGuia As Integer
    Dim idRespuestaEmpresa As Integer
    Dim idArea As Integer
    Dim comentario As String

#End Region

#Region "Métodos constructores & Page_load"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden at the start of each request, so it only shows when a
        ' handler catches a business exception on this request.
        ucErroresLN.Visible = False

        If IsPostBack = False Then
            ' Request checks the query string, form, cookies and server variables in turn.
            ' Assigning the text to an Integer converts it implicitly, so a non-numeric value
            ' raises an exception.
            If IsNothing(Request("IdGuia")) = False Then
                idGuia = Request("IdGuia")
                CargarDatosGuia(idGuia)
                lblIdGuia.Text = idGuia
            End If

            If IsNothing(Request("IdRespuestaEmpresa")) = False Then
                idRespuestaEmpresa = Request("IdRespuestaEmpresa")
                lblIdRespuestaEmpresa.Text = idRespuestaEmpresa
            End If

            If IsNothing(Request("txtComentario")) = False Then
                comentario = Request("txtComentario")
                lblComentario.Text = Server.HtmlEncode(comentario)
            End If
        End If

        ' This runs on postbacks as well as on the first load. Label text set in code on the first
        ' load comes back with the postback, which restores the ids that the handlers below need.
        If lblIdGuia.Text <> "" Then
            idGuia = lblIdGuia.Text
        End If

        If lblIdOficina.Text <> "" Then
            idOficina = lblIdOficina.Text
        End If

        If lblIdActividadCritica.Text <> "" Then
            idActividadCritica = lblIdActividadCritica.Text
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If

        If lblIdRespuestaEmpresa.Text <> "" Then
            idRespuestaEmpresa = lblIdRespuestaEmpresa.Text
        End If

        If lblIdArea.Text <> "" Then
            idArea = lblIdArea.Text
        End If

        If lblComentario.Text <> "" Then
            comentario = Server.HtmlDecode(lblComentario.Text)
        End If

    End Sub

#End Region

#Region "Métodos y funciones"

    ''' <summary>
    ''' Only the first row of the guide query is read, so a guide with no row fails on the index.
    ''' The fields and labels are filled before the grid and company lookups because those calls
    ''' read them.
    ''' </summary>
    Private Sub CargarDatosGuia(ByVal idGuia As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim consultaFilaGuiaCumplimientoReq As DsGuiaCumplimientoRequerimiento = servicioMonitoreoBcp.ConsultarFilaGuiaCumplimientoReqPoridGuia(idGuia)

        idMonitoreoBcp = consultaFilaGuiaCumplimientoReq.TblGuiaCumplimientoRequerimiento(0).idMonitoreoBcp
        lblIdMonitoreoBcp.Text = idMonitoreoBcp

        idOficina = consultaFilaGuiaCumplimientoReq.TblGuiaCumplimientoRequerimiento(0).idOficina
        lblIdOficina.Text = idOficina

        idActividadCritica = consultaFilaGuiaCumplimientoReq.TblGuiaCumplimientoRequerimiento(0).idActividadCritica
        lblIdActividadCritica.Text = idActividadCritica

        idArea = consultaFilaGuiaCumplimientoReq.TblGuiaCumplimientoRequerimiento(0).idArea
        lblIdArea.Text = idArea

        ' The lookup also reads the idGuia field, which Page_Load sets before calling this method.
        Me.CargarMotIncumplimientoBcpPorGuiaAndMonitoreo(idMonitoreoBcp)

        Me.ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)

    End Sub

    ''' <summary>
    ''' Takes the monitoring id to its company id, using the first row only, and then to the company
    ''' name shown on the page.
    ''' </summary>
    Protected Sub ConsultarEmpresaPorIdMonitoreo(ByVal idMonitoreoBcp As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim consultaEmpresa As DsMonitoreoBcp = servicioMonitoreoBcp.ConsultarEmpresaPorIdMonitoreo(idMonitoreoBcp)
        Dim idEmpresa As Integer = consultaEmpresa.TblMonitoreoBcp(0).idEmpresa

        CargarNombreEmpresa(idEmpresa)

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Int32)

        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    Private Sub CargarMotIncumplimientoBcpPorGuiaAndMonitoreo(ByVal idMonitoreoBcp As Integer)

        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMotIncumplimiento As DsMotivoIncumplimientoBcp

        dsMotIncumplimiento = servicioMonitoreoBcp.ConsultarMotIncumplimientoBcpPorGuiaAndMonitoreo(idGuia, idMonitoreoBcp)

        ' When there are no reasons the grid is hidden and left unbound. GuardarSeleccionMotivo
        ' then finds no rows and raises its error.
        If (dsMotIncumplimiento.Tables(0).Rows.Count <= 0) Then
            gvListaMotivos.Visible = False
        Else
            gvListaMotivos.DataSource = dsMotIncumplimiento
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' CommandArgument carries the reason id. Response.Redirect ends the response by throwing
    ''' ThreadAbortException, which the ExceptionLogicaNegocio catch does not handle.
    ''' </summary>
    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Dim idMotivoIncBcp As Integer
        Dim servicioMonitoreoBcp As IMonitoreoBcp

        Try

            If e.CommandName = "EDITAR" Then

                idMotivoIncBcp = CInt(e.CommandArgument)
                ' The comment is URL-encoded so that spaces and symbols survive the query string.
                ' Request decodes it on the receiving page.
                Response.Redirect("EditarMotIncumplimientoBcp.aspx?IdMotivoIncumplimiento=" + CStr(idMotivoIncBcp) + "&IdGuia=" + CStr(idGuia) + "&IdRespuestaEmpresa=" + CStr(idRespuestaEmpresa) + "&txtComentario=" + Server.UrlEncode(comentario))

            ElseIf e.CommandName = "ELIMINAR" Then

                idMotivoIncBcp = CInt(e.CommandArgument)
                servicioMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
                servicioMonitoreoBcp.EliminarMotivoIncumplimiento(idMotivoIncBcp)

                ' After deleting, the page redirects to itself so the grid is rebuilt from the
                ' service with the same guide, response and comment.
                Response.Redirect("SeleccionarMotIncumplimientoBcp.aspx?" + "&IdGuia=" + CStr(idGuia) + "&IdRespuestaEmpresa=" + CStr(idRespuestaEmpresa) + "&txtComentario=" + Server.UrlEncode(comentario))
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A relation id other than "0" means the reason is already linked to the office, so its
    ''' checkbox starts checked.
    ''' </summary>
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim chkSeleccionarMotivo As CheckBox
            Dim lblIdOficinaMotivoIncumplimiento As Label

            chkSeleccionarMotivo = CType(e.Row.FindControl("chkMotivo"), CheckBox)

            lblIdOficinaMotivoIncumplimiento = CType(e.Row.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)

            If lblIdOficinaMotivoIncumplimiento.Text <> "0" Then
                chkSeleccionarMotivo.Checked = True
            End If

        End If

    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' No IdMotivoIncumplimiento is sent, so the edit page receives only the guide, response
        ' and comment.
        Response.Redirect("EditarMotIncumplimientoBcp.aspx?" + "&IdGuia=" + CStr(idGuia) + "&IdRespuestaEmpresa=" + CStr(idRespuestaEmpresa) + "&txtComentario=" + Server.UrlEncode(comentario))
    End Sub

    ''' <summary>
    ''' If GuardarSeleccionMotivo throws, nothing is saved and the error is shown. Otherwise the
    ''' relations are saved first, then the response with the decoded comment, and only then does
    ''' the page redirect.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim servicioMonitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim ds As New DsMotivoIncumplimientoBcp

        Try

            ds = GuardarSeleccionMotivo()

            servicioMonitoreoBcp.GuardarRelOficinaMotivoIncumplimientoBcp(ds)

            servicioMonitoreoBcp.GuardarRespuestaDePreguntaGuiaBcp(idGuia, idRespuestaEmpresa, Server.HtmlDecode(Me.lblComentario.Text))

            Response.Redirect("ResponderGuiaBcp.aspx?" + "IdOficina=" + CStr(idOficina) + "&IdMonitoreoBcp=" + CStr(idMonitoreoBcp) + "&IdActividadCritica=" + CStr(idActividadCritica))

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A row is sent if it is checked or already linked, so unchecking a linked reason sends it
    ''' with seleccionado False. For example, take three rows: a linked row with relation 15 that is
    ''' unchecked, an unlinked row that is checked, and an unlinked row that is unchecked. That
    ''' gives two table rows, (15, False) and (0, True). RegSeleccionados is 1, so no error is
    ''' raised.
    ''' </summary>
    Private Function GuardarSeleccionMotivo() As DsMotivoIncumplimientoBcp

        Dim dsMotivoIncumplimientoBcp As New DsMotivoIncumplimientoBcp
        Dim exListaVacia As New ExceptionLogicaNegocio

        Dim indexRel As Integer = 0
        Dim RegSeleccionados As Integer = 0

        For Each GVRow As GridViewRow In gvListaMotivos.Rows
            If GVRow.RowType = DataControlRowType.DataRow Then
                Dim chkSeleccionarMotivo As CheckBox = CType(GVRow.FindControl("chkMotivo"), CheckBox)
                Dim lblIdOficinaMotivoIncumplimiento As Label = CType(GVRow.FindControl("lblIdOficinaMotivoIncumplimiento"), Label)

                If (chkSeleccionarMotivo.Checked = True Or lblIdOficinaMotivoIncumplimiento.Text <> "0") Then

                    ' Rows are only ever appended, so indexRel always points at the row just
                    ' added.
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp.AddTblMotivoIncumplimientoBcpRow(dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp.NewTblMotivoIncumplimientoBcpRow)

                    If lblIdOficinaMotivoIncumplimiento.Text <> "0" Then
                        dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idOficinaMotivoIncumplBcp = lblIdOficinaMotivoIncumplimiento.Text
                    Else
                        dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idOficinaMotivoIncumplBcp = 0
                    End If

                    ' The reason id is read from the grid's second cell, so this depends on the
                    ' column order, and a non-numeric cell makes CInt fail.
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idMotivoIncumplimientoBcp = CInt(GVRow.Cells(1).Text)
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idOficina = idOficina
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idActividadCritica = idActividadCritica
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idArea = idArea
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idGuiaAutoaseguramientoRequerimiento = idGuia
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).idMonitoreoBcp = idMonitoreoBcp
                    dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp(indexRel).seleccionado = chkSeleccionarMotivo.Checked
                    indexRel += 1

                End If

                If chkSeleccionarMotivo.Checked Then
                    RegSeleccionados += 1
                End If

            End If
        Next

        ' Only checked boxes count here, so having linked rows alone still raises the error. The
        ' error text comes from the "Idioma" global resource.
        If RegSeleccionados = 0 Then

            Dim errorMotivo As New ErrorLogicaNegocio

            errorMotivo.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            exListaVacia.agregarError(errorMotivo)

            Throw exListaVacia
        End If

        Return dsMotivoIncumplimientoBcp

    End Function

#End Region

End Class
