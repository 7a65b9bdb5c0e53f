Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports System.Data
Imports System.Web.UI.WebControls

Partial Public Class ListarActividadesParaPlaneacionSeguimiento
    Inherits BasePage

#Region "Declaraciones"
    ''' <summary>
    ''' Lists a company's activities for follow-up planning under its current continuity monitoring,
    ''' and lets the user open one activity's improvement actions and go on to plan a follow-up for
    ''' an action. On the first load the company id comes from the query string, and the company
    ''' name, the current monitoring id and the activity grid are loaded from there. The ids are
    ''' kept in label texts, and Page_Load copies them back into the three fields on every request,
    ''' because page fields are not kept between requests. Paging, the row commands and both buttons
    ''' use those restored fields. The row-data handlers turn color codes and boolean text into cell
    ''' colors and localized yes/no text.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Stays 0 when the company has no current monitoring, and that 0 then goes to the activity
    ''' query and into the redirect URLs.
    ''' </summary>
    Dim idMonitoreoBcp As Integer
    ''' <summary>
    ''' Restored from lblIdPlanMejoramientoBcp, which the activity RowCommand fills with the command
    ''' argument of the chosen row.
    ''' </summary>
    Dim idPlanMejoramientoBcp As Integer
#End Region
#Region "Pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on every request, so an error shown earlier disappears after the next postback
        ' unless it is raised again.
        ucErroresLN.Visible = False
        btnVolver.Visible = True
        If Not IsPostBack Then
            ' Without IdEmpresa nothing is loaded and lblIdEmpresa stays empty, so idEmpresa stays
            ' 0 on every later postback.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                Dim textoMonitoreo As String = CStr(ConsultarMonitoreoPorIdEmpresa(idEmpresa))
                ' An empty text leaves idMonitoreoBcp at 0; a text such as "15" gives 15.
                If textoMonitoreo <> "" Then idMonitoreoBcp = CInt(textoMonitoreo)
                consultarActividadesParaPlaneacionSeguimiento(idEmpresa, idMonitoreoBcp)
                lblIdEmpresa.Text = idEmpresa
            End If
        End If
        ' Runs on every request, including the first, where it simply re-reads the values just
        ' set.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If lblIdPlanMejoramientoBcp.Text <> "" Then
            idPlanMejoramientoBcp = CInt(lblIdPlanMejoramientoBcp.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaNegocio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresaNegocio.CargarEmpresa(IdEmpresa)
        ' Takes the name from the first row of the returned company table.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim monitoreoNegocio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        dsMonitoreoBcp = monitoreoNegocio.CargarMonitoreoActualDeBcp(idEmpresa)
        ' The id is written only when at least one row comes back. The label then serves both as
        ' this function's return value and as the stored state that Page_Load reads back.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = CInt(dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp)
        End If
        Return lblIdMonitoreoBcp.Text

    End Function
#End Region

#Region "Metodos"
    Protected Sub consultarActividadesParaPlaneacionSeguimiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim monitoreoNegocio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsActividad As DsActividadMonitoreo
        'Se Valida que la el usuario Logeado no sea el Agente, para usar el reporte que solo traiga los activos y un usuario 
        'que puede ver todos
        Dim mostrarDarBaja As Boolean
        Dim sesionActual As Sesion
        sesionActual = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Profile 6 gets False and every other profile gets True. The same rule is repeated in
        ' PageIndexChanging, so both must change together or paging would show a different set of
        ' activities.
        If sesionActual.IdPerfil = 6 Then
            mostrarDarBaja = False
        Else
            mostrarDarBaja = True
        End If
        dsActividad = monitoreoNegocio.ConsultarActividadesParaPlaneacionSeguimientoBcp(idEmpresa, idMonitoreoBcp, mostrarDarBaja)
        gvListaActividades.DataSource = dsActividad
        gvListaActividades.DataBind()
    End Sub


    Protected Sub gvListaActividades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActividades.RowDataBound
        ''Asignar los colores que indican si la actividad crítica tiene indicios de presentársele a la empresa para un estado de ' crisis existente'
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblColor As Label = CType(e.Row.FindControl("lblColor"), Label) 'Columna Naranja - Celda relación
            ' The match is on exact text, so any other value leaves the cell unchanged. Only
            ' "verde" also changes the text color, to white, so it stays readable on green.
            Select Case lblColor.Text
                Case "rojo"
                    ' Column index 2 is fixed, so reordering the grid columns moves the color to a
                    ' different cell.
                    e.Row.Cells(2).BackColor = System.Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(2).BackColor = System.Drawing.Color.Yellow
                Case "naranja"
                    e.Row.Cells(2).BackColor = System.Drawing.Color.Orange
                Case "verde"
                    e.Row.Cells(2).BackColor = System.Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = System.Drawing.Color.White
            End Select
            Dim lblSi As Label
            Dim lblTerminado As Label

            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)
            ' Boolean.TrueString is "True" and the comparison is case-sensitive, so any other
            ' text, including "true", shows the No text.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub gvListaActividades_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaActividades.PageIndexChanging
        Dim monitoreoNegocio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsActividad As DsActividadMonitoreo
        'Se Valida que la el usuario Logeado no sea el Agente, para usar el reporte que solo traiga los activos y un usuario 
        'que puede ver todos
        Dim mostrarDarBaja As Boolean
        Dim sesionActual As Sesion
        sesionActual = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If sesionActual.IdPerfil = 6 Then
            mostrarDarBaja = False
        Else
            mostrarDarBaja = True
        End If
        ' The data is queried again instead of cached, using the idEmpresa and idMonitoreoBcp
        ' values that Page_Load restored.
        dsActividad = monitoreoNegocio.ConsultarActividadesParaPlaneacionSeguimientoBcp(idEmpresa, idMonitoreoBcp, mostrarDarBaja)
        ' The new page index is set before DataBind, so the binding shows the requested page.
        gvListaActividades.PageIndex = e.NewPageIndex
        gvListaActividades.DataSource = dsActividad
        gvListaActividades.DataBind()
    End Sub
    Protected Sub gvListaActividades_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaActividades.RowCommand
        Dim monitoreoNegocio As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dsAccionMejoramiento As DsAccionMejoramientoBcp
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim accionMejoramiento As DsActividadCritica
        ' Only ExceptionLogicaNegocio is handled here; any other exception leaves the handler.
        Try
            If e.CommandName = "VERACCIONES" Then
                'Obtener el indice de la fila seleccionada:
                Dim indice As Integer = e.CommandArgument
                'Obtener el valor del campo IdPlanMejoramientoBCP, cuyo indice corresponde a la fila seleccionada
                lblIdPlanMejoramientoBcp.Text = indice
                ' The command argument is passed to the query as it is, so the activity row is
                ' found below through the clicked LinkButton's naming container instead.
                dsAccionMejoramiento = monitoreoNegocio.ConsultarAccionesDeMejoramientoAsociadasActividad(indice)
                Dim lnkVerAccion As LinkButton = CType(e.CommandSource, LinkButton)
                Dim drvAccion As GridViewRow = CType(lnkVerAccion.NamingContainer, GridViewRow)
                Dim lblIdActividadCritica As Label = CType(drvAccion.FindControl("lblIdActividadCritica"), Label)

                For Each row As DsAccionMejoramientoBcp.TblAccionMejoramientoBcpRow In dsAccionMejoramiento.TblAccionMejoramientoBcp
                    ' Marks an action as finished when it has a commitment date, before binding,
                    ' so the action grid's yes/no column reflects whether that date exists.
                    If row.IsfechaCompromisoNull = False Then
                        row.terminado = True
                    Else
                        row.terminado = False
                    End If
                Next

                gvListaAcciones.DataSource = dsAccionMejoramiento
                gvListaAcciones.DataBind()
                gvListaAcciones.Visible = True
                btnAdicionarAT.Visible = True
                ' The activity id is read from the clicked row's label; the first returned row
                ' supplies the heading text.
                accionMejoramiento = planContinuidadNegocio.ConsultarActividadCriticaPorId(CInt(lblIdActividadCritica.Text))
                ' For activity 12 the heading reads the localized "lblActividad" text, then ":
                ' 12-" and the activity description.
                lblDatosActividad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblActividad")) & ":  " & CStr(accionMejoramiento.TblActividadCritica(0).idActividadCritica) & "-" & accionMejoramiento.TblActividadCritica(0).descripcionActividad
                lblDatosActividad.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaAcciones_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAcciones.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblSi As Label
            Dim lblTerminado As Label

            lblSi = CType(e.Row.FindControl("lblSi"), Label)
            lblTerminado = CType(e.Row.FindControl("lblTerminado"), Label)
            ' Same True/False-to-localized-text rule as the activity grid, here applied to the
            ' terminado values set in the activity RowCommand.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
        End If
    End Sub

    Protected Sub gvListaAcciones_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        Try
            If e.CommandName = "PLANEAR SEGUIMIENTO" Then
                Dim indice As Integer = e.CommandArgument
                ' For action 7 and company 3 this goes to
                ' IngresarPlaneacionSeguimiento.aspx?IdAccionMejoramientoBcp=7&IdEmpresa=3;
                ' idEmpresa comes from the value Page_Load restored.
                Response.Redirect("IngresarPlaneacionSeguimiento.aspx?IdAccionMejoramientoBcp=" & CStr(indice) & "&IdEmpresa=" & CStr(idEmpresa))
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

#End Region

#Region "Botones"

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Passes the restored ids back, with IdMonitoreoBcp=0 when the company had no current
        ' monitoring.
        Response.Redirect("PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' The report receives the same company and monitoring ids that this page used for its
        ' list.
        Response.Redirect("../Reportes/BCP/ReportePlaneacionSeguimientoAccionesBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub

#End Region

End Class
