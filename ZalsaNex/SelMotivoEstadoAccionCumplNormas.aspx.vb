Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SeguridadAcceso
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports System.Security.SecurityException
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class SelMotivoEstadoAccionCumplNormas
    Inherits BasePage

    ''' <summary>
    ''' Lists the state reasons attached to one improvement action of a standards-compliance audit,
    ''' lets the user mark which of them apply, and links to pages that add, edit or delete reasons.
    ''' On first load it reads the ids from the query string, shows the company name and action
    ''' details, and binds the grid. The ids are stored in labels, and the end of Page_Load copies
    ''' them back into these fields on every request, so the event handlers can use them to build
    ''' redirect URLs. Leaving through the back button saves the checked selection first and blocks
    ''' navigation when nothing is checked.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private idAccionMejoramientoAuditoria As Integer
    Private idPlanMejoramientoAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False
        If (Not Page.IsPostBack) Then
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = Request("IdEmpresa")
                Me.lblIdEmpresa.Text = idEmpresa
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdAccionMejoramientoAuditoria")) Then
                Me.idAccionMejoramientoAuditoria = Request("IdAccionMejoramientoAuditoria")
                Me.lblIdAccionMejoramientoAuditoria.Text = idAccionMejoramientoAuditoria
                ' ObtenerDatosAccion already writes the plan id into its label. The next line
                ' writes the same value again after converting it to Integer and back to text.
                Me.idPlanMejoramientoAuditoria = ObtenerDatosAccion(idAccionMejoramientoAuditoria)
                Me.lblIdPlanMejoramientoAuditoria.Text = idPlanMejoramientoAuditoria
                ConsultarMotivosDeEstadoPorAccionMejoramiento(idAccionMejoramientoAuditoria)
            End If
        End If

        ' The fields are reset on each request, so these label copies are what restore the ids on
        ' postbacks. They run after the first-load block, and an empty label leaves its field at
        ' 0.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (lblIdPlanAuditoria.Text <> "") Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
        If (lblIdPlanMejoramientoAuditoria.Text <> "") Then
            idPlanMejoramientoAuditoria = lblIdPlanMejoramientoAuditoria.Text
        End If
        If (lblIdAccionMejoramientoAuditoria.Text <> "") Then
            idAccionMejoramientoAuditoria = lblIdAccionMejoramientoAuditoria.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of the returned table, so a company id with no matching row
        ' would fail on the index.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Builds a heading of the form "&lt;resource text&gt;: &lt;action id&gt; -
    ''' &lt;description&gt;", for example "...: 42 - Update procedure". It returns the plan id as
    ''' label text, which the caller's Integer assignment converts.
    ''' </summary>
    Protected Function ObtenerDatosAccion(ByVal idAccionMejoramientoAuditoria As Integer)
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAccionMejoramientoCapitulo As DsAccionMejoramientoCapitulo = servicioAuditoria.ConsultaAccionMejoramientoCumplNormaPorId(idAccionMejoramientoAuditoria)
        lblDatosCapitulo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) & ": " & dsAccionMejoramientoCapitulo.TblAccionMejoramientoCapitulo(0).idAccionMejoramientoAuditoria & " - " & dsAccionMejoramientoCapitulo.TblAccionMejoramientoCapitulo(0).descripcionAccion
        lblDatosCapitulo.Visible = True
        Me.lblIdPlanMejoramientoAuditoria.Text = dsAccionMejoramientoCapitulo.TblAccionMejoramientoCapitulo(0).idPlanMejoramientoAuditoria
        Return Me.lblIdPlanMejoramientoAuditoria.Text
    End Function

    Protected Sub ConsultarMotivosDeEstadoPorAccionMejoramiento(ByVal idAccionMejoramientoAuditoria As Integer)
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As DsMotivoEstadoAccionAuditoria = servicioAuditoria.ConsultarMotivosDeEstadoPorAccionMejoramientoParaCumplNormas(idAccionMejoramientoAuditoria)
        ' When the action has no reasons, the grid is hidden and the resource "lblNoExiste"
        ' message is shown in its place.
        If ds.Tables(0).Rows.Count <= 0 Then
            Me.gvListaMotivos.Visible = False
            Me.lblNoMotivo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            Me.lblNoMotivo.Visible = True
        Else
            Me.gvListaMotivos.DataSource = ds
            Me.gvListaMotivos.DataBind()
            Me.gvListaMotivos.Visible = True
        End If
    End Sub

    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Try
            If e.CommandName = "EDITAR" Then
                ' CommandArgument holds the id of the reason on the clicked row. The editor is
                ' opened for that reason and receives only the company id besides it.
                Dim IdMotivoEstadoAccionAuditoria As Integer = CInt(e.CommandArgument)
                Response.Redirect("EditarMotEstadoAccionCumplNormas.aspx?IdMotivoEstadoAccionAuditoria=" & IdMotivoEstadoAccionAuditoria & "&IdEmpresa=" & Me.idEmpresa)
            ElseIf e.CommandName = "ELIMINAR" Then
                Dim idMotivoEstadoAccionAuditoria As Integer = CInt(e.CommandArgument)
                Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
                servicioAuditoria.EliminarMotivoEstadoAccionMejCumplNormas(idMotivoEstadoAccionAuditoria)
                ' Redirecting instead of rebinding makes the next request a non-postback. The
                ' first-load branch then reloads the grid from the service with the same action
                ' and company ids.
                Response.Redirect("SelMotivoEstadoAccionCumplNormas.aspx?&IdAccionMejoramientoAuditoria=" & idAccionMejoramientoAuditoria & "&IdEmpresa=" & Me.idEmpresa & "&IdPlanAuditoria=" & Me.idPlanAuditoria)
            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkMotivo"), CheckBox)
            Dim lblSeleccionado As Label = CType(e.Row.FindControl("lblSeleccionado"), Label)
            ' The hidden label renders the stored boolean as text, and only the exact string
            ' "True" checks the box.
            If lblSeleccionado.Text = "True" Then
                chk.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' A new reason is created by opening the editor with the action id instead of a reason id.
        Response.Redirect("EditarMotEstadoAccionCumplNormas.aspx?&IdAccionMejoramientoAuditoria=" & Me.idAccionMejoramientoAuditoria & "&IdEmpresa=" & Me.idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Try
            ' The selection is saved before the redirect. If validation throws, the redirect is
            ' skipped and the errors are shown on this page.
            GuardarSeleccionMotivo()
            Response.Redirect("SeleccionarEstadoAccionMejCumplNormas.aspx?IdPlanMejoramientoAuditoria=" & Me.idPlanMejoramientoAuditoria & "&IdEmpresa=" & Me.idEmpresa)
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the selection state of the listed reasons to the service, recording each row's id
    ''' together with whether it is checked. contadorDs indexes the row just added to the new table.
    ''' For example, grid ids 5, 7 and 9 with only 7 checked produce (5,False), (7,True) and
    ''' (9,False), and contraMotSeleccionado ends at 1.
    ''' </summary>
    Private Sub GuardarSeleccionMotivo()
        Dim servicioAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim ds As New DsMotivoEstadoAccionAuditoria
        Dim exL As New ExceptionLogicaNegocio
        Dim contadorDs As Integer = 0
        Dim contraMotSeleccionado As Integer = 0
        For Each filaGrid As GridViewRow In gvListaMotivos.Rows
            If filaGrid.RowType = DataControlRowType.DataRow Then
                Dim chk As CheckBox = CType(filaGrid.FindControl("chkMotivo"), CheckBox)
                Dim idMotivo As Label = CType(filaGrid.FindControl("lblIdMotivoEstadoAccionAuditoria"), Label)
                ' Because every bound row has an id, unchecked reasons are also sent, so the
                ' service can clear their earlier selection.
                If chk.Checked = True Or idMotivo.Text <> "" Then
                    ds.TblMotivoEstadoAccionAuditoria.AddTblMotivoEstadoAccionAuditoriaRow(ds.TblMotivoEstadoAccionAuditoria.NewTblMotivoEstadoAccionAuditoriaRow)
                    ds.TblMotivoEstadoAccionAuditoria(contadorDs).idMotivoEstadoAccionAuditoria = CInt(idMotivo.Text)
                    ds.TblMotivoEstadoAccionAuditoria(contadorDs).seleccionado = chk.Checked
                    contadorDs = contadorDs + 1
                End If
                If chk.Checked = True Then contraMotSeleccionado += 1
            End If
        Next

        ' With no checked row, the service is never called. Instead, a business exception carrying
        ' the "selection required" resource message goes to the caller.
        If contraMotSeleccionado = 0 Then
            Dim motivoExcep As New ErrorLogicaNegocio
            motivoExcep.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            exL.agregarError(motivoExcep)
            Throw exL
        End If

        servicioAuditoria.GuardarSeleccionEstadoAccionParaCumplNormas(ds)


    End Sub
End Class
