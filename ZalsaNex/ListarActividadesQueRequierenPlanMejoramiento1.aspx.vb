Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.Security
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
''' <summary>
''' Lists the activities of a company's current BCP monitoring that need an improvement plan,
''' colours each row by its status, and on request shows the improvement actions of one plan. On
''' first load, Page_Load reads IdEmpresa from the request, shows the company name, finds the
''' current monitoring id, binds the activity grid and updates the plan-definition step. The ids are
''' kept in labels and copied back into the fields on every request. Paging, row commands and the
''' redirect buttons all read those fields, so they depend on Page_Load running first.
''' </summary>
Public Class ListarActividadesQueRequierenPlanMejoramiento1
    Inherits BasePage

    ''' <summary>
    ''' A new page instance is built for each request, so these fields start at 0 and hold values
    ''' only after Page_Load restores them from the labels.
    ''' </summary>
    Dim idEmpresa, idMonitoreoBcp, idPlanMejoramientoBcp As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control is hidden on every request and shown again only by a handler that
        ' catches ExceptionLogicaNegocio.
        Me.ucErroresLN.Visible = False
        Me.btnVolver.Visible = True

        If Not IsPostBack Then
            ' Without IdEmpresa nothing is loaded, the labels stay empty and every id field stays
            ' 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")

                'Mostrar titulo del paso
                Me.CargarNombreEmpresa(idEmpresa)

                ' The call also writes lblIdMonitoreoBcp, which is why only lblIdEmpresa is filled
                ' explicitly below.
                idMonitoreoBcp = Me.ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                Me.consultarActividadesQueRequierenPlanMejoramiento(idEmpresa, idMonitoreoBcp)

                'Almacenar ids en labels ocultos
                Me.lblIdEmpresa.Text = idEmpresa

                ' When the company has no current monitoring, this runs with a monitoring id of 0.
                Me.ActulizarEstadoPasoDefinicionPlan(idEmpresa, idMonitoreoBcp)

            End If
        End If
        'Actualizar la información de los controles por si se hacen consultas al cambiar de página
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = Me.lblIdMonitoreoBcp.Text
        End If
        If Me.lblIdPlanMejoramientoBcp.Text <> "" Then
            idPlanMejoramientoBcp = Me.lblIdPlanMejoramientoBcp.Text
        End If
    End Sub


    ''' <summary>
    ''' Reads the first company row and assumes the lookup returns at least one.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim iConfiguracionEmpresa As IConfiguracionEmpresa
        iConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = iConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    'Retorna el ID del monitoreo de la empresa
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)

        Dim iMonitoreoBcp As IMonitoreoBcp
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        iMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' The function has no declared return type, so it returns Object and the caller converts
        ' it to Integer.
        dsMonitoreoBcp = iMonitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        ' Only the first monitoring row is used. With no rows the label keeps its earlier text,
        ' which is empty on first load, so 0 is returned. For example, a row with idMonitoreoBcp
        ' 15 sets the label to "15", and Page_Load receives 15.
        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            Me.lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If

        If Me.lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If
        Return Me.lblIdMonitoreoBcp.Text

    End Function

    Protected Sub consultarActividadesQueRequierenPlanMejoramiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim iMonitoreoBcp As IMonitoreoBcp
        Dim dsActividadMonitoreo As DsActividadMonitoreo
        iMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        dsActividadMonitoreo = iMonitoreoBcp.ConsultarActividadesQueRequierenPlanMejoramiento(idEmpresa, idMonitoreoBcp)
        ' When the list is empty the grid is not bound and the message goes into
        ' lblDatosActividad, the same label that RowCommand later overwrites with the chosen
        ' activity's name.
        If dsActividadMonitoreo.TblActividadMonitoreo.Count > 0 Then
            gvListaActividades.DataSource = dsActividadMonitoreo
            gvListaActividades.DataBind()
        Else
            Me.lblDatosActividad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblActividadesConPEapropiada").ToString)
            Me.lblDatosActividad.Visible = True
        End If
    End Sub

    Protected Sub gvListaActividades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActividades.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim color As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim ref_actual As Label
            ' The status text in lblColor picks the background of the third cell. Green also sets
            ' white text, and any other value leaves the default colours.
            Select Case color.Text
                Case "rojo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Red
                Case "amarillo"
                    e.Row.Cells(2).BackColor = Drawing.Color.Yellow
                Case "naranja"
                    e.Row.Cells(2).BackColor = Drawing.Color.Orange
                Case "verde"
                    e.Row.Cells(2).BackColor = Drawing.Color.Green
                    e.Row.Cells(2).ForeColor = Drawing.Color.White

            End Select
            ref_actual = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)
            ' The bound value is compared with Boolean.TrueString ("True"), so only a true value
            ' shows the localized Yes and anything else shows No.
            If ref_actual.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi").ToString) 'Si
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo").ToString) 'No
            End If

        End If

    End Sub

    Protected Sub gvListaActividades_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaActividades.PageIndexChanging
        'Obtener lista de actividades que requieren plan de mejoramiento
        Dim iMonitoreoBcp As IMonitoreoBcp
        Dim dsActividadMonitoreo As DsActividadMonitoreo
        iMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        ' The grid is not rebound on postback, so the data is queried again with the ids Page_Load
        ' restored. PageIndex is set before DataBind so the new page is the one rendered.
        dsActividadMonitoreo = iMonitoreoBcp.ConsultarActividadesQueRequierenPlanMejoramiento(Me.idEmpresa, Me.idMonitoreoBcp)

        gvListaActividades.PageIndex = e.NewPageIndex
        gvListaActividades.DataSource = dsActividadMonitoreo
        gvListaActividades.DataBind()
    End Sub

    Protected Sub gvListaActividades_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaActividades.RowCommand

        Dim iMonitoreoBcp As IMonitoreoBcp
        Dim dsAccionMejoramientoBcp As DsAccionMejoramientoBcp
        Dim dsActividadCritica As DsActividadCritica
        Dim IPlanContinuidadNegocio As IPlanContinuidadNegocio
        iMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Try
            If e.CommandName = "VERACCIONES" Then
                Me.lblNoAccionTratamiento.Visible = False
                ' CommandArgument carries the plan id. Storing it in the label lets btnAdicionarAT
                ' and later requests reuse it.
                Dim idPlanMejoramiento As Integer = CInt(e.CommandArgument)
                Me.lblIdPlanMejoramientoBcp.Text = idPlanMejoramiento
                dsAccionMejoramientoBcp = iMonitoreoBcp.ConsultarAccionesDeMejoramientoAsociadasActividad(idPlanMejoramiento)
                Dim lbtn As LinkButton = CType(e.CommandSource, LinkButton)
                ' The link button's naming container is its GridViewRow, which lets the code read
                ' lblIdActividadCritica from the clicked row.
                Dim row As GridViewRow = CType(lbtn.NamingContainer, GridViewRow)
                Dim lblIdActividadCritica As Label
                lblIdActividadCritica = CType(row.FindControl("lblIdActividadCritica"), Label)
                ' With no actions the action grid is hidden and a message is shown. The add button
                ' becomes visible in both branches.
                If dsAccionMejoramientoBcp.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaAcciones.Visible = False
                    Me.lblNoAccionTratamiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteAccionesMejoramiento").ToString) 'No existen acciones de mejoramiento asociadas a la actividad crítica..
                    Me.lblNoAccionTratamiento.Visible = True
                    Me.btnAdicionarAT.Visible = True
                Else
                    Me.gvListaAcciones.DataSource = dsAccionMejoramientoBcp
                    Me.gvListaAcciones.DataBind()
                    Me.gvListaAcciones.Visible = True
                    Me.btnAdicionarAT.Visible = True
                End If
                'Se trae el nombre de la actividad crítica con el ID que llego
                dsActividadCritica = IPlanContinuidadNegocio.ConsultarActividadCriticaPorId(lblIdActividadCritica.Text)
                ' Builds text such as "Actividad:  7-description" from the first row returned for
                ' the critical activity id.
                Me.lblDatosActividad.Text = GetGlobalResourceObject("Idioma", "lblActividad") & ":  " & dsActividadCritica.TblActividadCritica(0).idActividadCritica & "-" & dsActividadCritica.TblActividadCritica(0).descripcionActividad
                Me.lblDatosActividad.Visible = True
            End If

        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaAcciones_RowCommand(ByVal sender As System.Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAcciones.RowCommand
        Try
            If e.CommandName = "EDITAR ACCION" Then
                Dim IdAccionMejoramientoBcp As Integer = CInt(e.CommandArgument)
                ' The id field comes from lblIdEmpresa through Page_Load. The abort raised by
                ' Response.Redirect is not an ExceptionLogicaNegocio, so this catch does not
                ' handle it.
                Response.Redirect("EditarAccionMejoramiento.aspx?IdAccionMejoramientoBcp=" + IdAccionMejoramientoBcp.ToString + "&IdEmpresa=" + idEmpresa.ToString)
            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub ActulizarEstadoPasoDefinicionPlan(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim iMonitoreoBcp As IMonitoreoBcp
        iMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' Assumes the session already holds a Sesion object under this key.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        ' Users with the Operaciones profile only view the page and do not change the step state.
        If sesion.IdPerfil <> Perfil.Operaciones Then
            iMonitoreoBcp.ActulizarEstadoPasoDefinicionPlanMejoramiento(idEmpresa, idMonitoreoBcp)
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids come from the restored fields and are sent as 0 when their labels are empty.
        Response.Redirect("PlanMejoramientoBcp.aspx?IdEmpresa=" + (idEmpresa).ToString + "&IdMonitoreoBcp=" + idMonitoreoBcp.ToString)
    End Sub

    Protected Sub btnAdicionarAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarAT.Click
        ' If no plan has been chosen with VERACCIONES, the label is empty and
        ' IdPlanMejoramientoBcp is sent without a value.
        Response.Redirect("EditarAccionMejoramiento.aspx?IdPlanMejoramientoBcp=" + Me.lblIdPlanMejoramientoBcp.Text + "&IdEmpresa=" + idEmpresa.ToString)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' Opens the improvement-actions report for the same company and monitoring ids that the
        ' back button passes.
        Response.Redirect("../Reportes/BCP/ReporteAccionesMejoramientoBcp.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdMonitoreoBcp=" + idMonitoreoBcp.ToString)

    End Sub
End Class
