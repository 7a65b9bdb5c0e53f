Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Lists the areas and offices chosen for a company's current BCP monitoring, shows whether each
''' one has answered its guide, and sends the user to the answer page for a chosen office. On first
''' load the ids come from the query string, and the company name, current monitoring and grid are
''' loaded in that order. The ids are kept in the labels lblIdEmpresa and lblIdMonitoreoBcp.
''' Page_Load copies them back into the fields on every request, so the grid command and back-button
''' handlers see them on postback. Binding the grid also recalculates the company's answer state and
''' updates the existing protection by office and by area.
''' </summary>
Public Class ListarGuiasBcpParaResponder
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on each request and are only filled from the query string or the
    ''' labels in Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                ConsultarAreasOficinas(idMonitoreoBcp)
            End If
            ' When both query values are present, this binds the grid a second time with the
            ' explicit monitoring id, which replaces the one found for the company.
            If Not IsNothing(Request("IdMonitoreoBcp")) Then
                idMonitoreoBcp = CInt(Request("IdMonitoreoBcp"))
                ConsultarAreasOficinas(idMonitoreoBcp)
                lblIdMonitoreoBcp.Text = idMonitoreoBcp
            End If
        End If

        ' This runs on postbacks too, after any first-load assignments, so the labels are the
        ' lasting source of both ids.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa
        servicioEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa

        datosEmpresa = servicioEmpresa.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' This returns the company's current monitoring id and stores it in the label as a side
    ''' effect, so later postbacks can recover it. If no monitoring row comes back and the label is
    ''' still empty, it returns 0.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim datosMonitoreo As DsMonitoreoBcp

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        datosMonitoreo = servicioMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If datosMonitoreo.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = datosMonitoreo.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        If lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If

        Return lblIdMonitoreoBcp.Text

    End Function

    Private Sub ConsultarAreasOficinas(ByVal idMonitoreoBcp As Integer)
        Dim datosOficinas As DsOficinaMonitoreoBcp

        Dim servicioMonitoreoBcp As IMonitoreoBcp
        servicioMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        datosOficinas = servicioMonitoreoBcp.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)

        ' With no rows, the grid is hidden and neither the answer state nor the protection is
        ' updated.
        If datosOficinas.TblOficinaMonitoreoBcp.Count <> 0 Then
            gvAreasYOficinasMonitoreo.DataSource = datosOficinas
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True

            Dim cantidadTotal As Integer = datosOficinas.TblOficinaMonitoreoBcp.Count

            Dim cantidadRespondidas As Integer = 0
            ' This counts only data rows whose hidden lblSi text is "True", so it must run after
            ' DataBind has filled the grid.
            For Each fila As GridViewRow In gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    Dim etiqueta As Label = DirectCast(fila.FindControl("lblSi"), Label)
                    If etiqueta.Text = Boolean.TrueString Then
                        cantidadRespondidas += 1
                    End If
                End If
            Next
            Dim sesionUsuario As Sesion = Session(WebCambios.DATOS_SESION)
            ' Consultor profiles never change the answer state. For example, 5 rows with 3
            ' answered give Incompleto, 5 of 5 give Completo, and 0 answered leaves the state
            ' unchanged. The state is keyed by the idEmpresa field as it stands at this point in
            ' Page_Load.
            If sesionUsuario.IdPerfil <> PerfilesSistema.Consultor Then
                If cantidadRespondidas = cantidadTotal Then
                    servicioMonitoreoBcp.ActualizarEstadoResponderGuiaMonitoreo(idEmpresa, EstadoResponder.Completo)
                ElseIf cantidadRespondidas > 0 Then
                    servicioMonitoreoBcp.ActualizarEstadoResponderGuiaMonitoreo(idEmpresa, EstadoResponder.Incompleto)
                End If
            End If

            ' Protection is updated for every profile whenever rows exist.
            servicioMonitoreoBcp.ActualizarProteccionExistentePorOficina(idMonitoreoBcp)
            servicioMonitoreoBcp.ActualizarProteccionExistentePorArea(idMonitoreoBcp)
        Else
            gvAreasYOficinasMonitoreo.Visible = False
        End If
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreasYOficinasMonitoreo.RowCommand
        Try
            If e.CommandName = "RESPONDER" Then
                ' The row's CommandArgument carries the office id, and the monitoring id comes
                ' from the value Page_Load restored from its label.
                Dim idOficina As Integer = CInt(e.CommandArgument)
                Response.Redirect("ResponderGuiaBcp.aspx?IdOficina=" & idOficina & "&IdMonitoreoBcp=" & idMonitoreoBcp)
            End If
        Catch elogica As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(elogica)
        End Try
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(sender As Object, e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label = DirectCast(e.Row.FindControl("lblSi"), Label)
            Dim lblRespondida As Label = DirectCast(e.Row.FindControl("lblRespondida"), Label)
            ' Turns the bound True/False flag into localized Yes/No text from the Idioma
            ' resources.
            If lblSi.Text = Boolean.TrueString Then
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If

            Dim lblCreadaPorUsuario As Label = DirectCast(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            ' For rows whose flag reads "False", the cells at index 2 and 3 are blanked, so no
            ' content is shown in those columns.
            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Passes both restored ids back so the menu page keeps the same company and monitoring.
        Response.Redirect("MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub
End Class
