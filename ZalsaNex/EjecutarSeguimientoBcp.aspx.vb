Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Web page that lists the critical activities of a company's current BCP monitoring so a user can
''' record an effectiveness value for each one and save them in one batch. On first load it reads
''' IdEmpresa from the request, shows the company name, finds the current monitoring and binds the
''' activity grid. The company and monitoring ids are kept in labels and read back on every request,
''' because the page's fields start empty on each postback. Each grid row gets its own effectiveness
''' drop-down, and saving walks the rows back into a dataset for the monitoring service. Other
''' buttons redirect to related pages, carrying the restored ids in the query string.
''' </summary>
Public Class EjecutarSeguimientoBcp
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim idPlanMejoramientoBcp As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The error control and the back button are reset on every request; the save handler may
        ' change them again later in the same request.
        ucErroresLN.Visible = False
        btnVolver.Visible = True

        If Not IsPostBack Then
            ' Without IdEmpresa in the query string nothing is loaded, the labels stay empty and
            ' all three ids remain 0.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                ' The monitoring id must be known before the grid is bound, since the activity
                ' query is filtered by it.
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                consultarActividadesParaEjecucionSeguimiento(idEmpresa, idMonitoreoBcp)
                lblIdEmpresa.Text = idEmpresa
            End If
        End If

        ' Restores the ids from the labels on every request. After the first load this rereads the
        ' values just written; on a postback it is the only source, since button handlers such as
        ' btnVolver_Click rely on these fields.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If (lblIdMonitoreoBcp.Text <> "") Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If
        If (lblIdPlanMejoramientoBcp.Text <> "") Then
            idPlanMejoramientoBcp = CInt(lblIdPlanMejoramientoBcp.Text)
        End If

        habilitarControles()


    End Sub

    ''' <summary>
    ''' Runs on every request: for session profile id 6 it adds the statistics button to the base
    ''' page's ControlesExcluidosReadOnly collection, and returns that collection.
    ''' </summary>
    Function habilitarControles()

        Dim Sesion As Sesion = CType(Session(DATOS_SESION), Sesion)

        If (Sesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(btnEstadisticasAT)
        End If

        Return ControlesExcluidosReadOnly
    End Function


    ''' <summary>
    ''' Fills the company-name label from the first row returned for the id; it expects at least one
    ''' row to exist.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configEmpresa As IConfiguracionEmpresa
        configEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa
        dsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Stores the first monitoring row's id in lblIdMonitoreoBcp and returns it, or returns 0 when
    ''' the label is still empty, so Page_Load always receives a number.
    ''' </summary>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim dsMonitoreoBcp As DsMonitoreoBcp
        Dim monitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        dsMonitoreoBcp = monitoreoBcp.CargarMonitoreoActualDeBcp(idEmpresa)

        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp.Item(0).idMonitoreoBcp
        End If

        If lblIdMonitoreoBcp.Text = "" Then
            Return 0
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    Protected Sub consultarActividadesParaEjecucionSeguimiento(ByVal idEmpresa As Integer, ByVal idMonitoreoBcp As Integer)
        Dim dsActividadMonitoreo As DsActividadMonitoreo
        ' For profile id 6 the query lists every activity; for any other profile it is limited to
        ' activities assigned to the current user.
        Dim soloAsignadoAMi As Boolean

        Dim monitoreoBcp As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        Dim Sesion As Sesion = CType(Session(DATOS_SESION), Sesion)
        If Sesion.IdPerfil = 6 Then
            soloAsignadoAMi = False
        Else
            soloAsignadoAMi = True
        End If

        dsActividadMonitoreo = monitoreoBcp.ConsultarActividadesParaEjecucionSeguimiento(idEmpresa, idMonitoreoBcp, soloAsignadoAMi)
        gvListaActividades.DataSource = dsActividadMonitoreo
        gvListaActividades.DataBind()

    End Sub

    Protected Sub gvListaActividades_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaActividades.RowDataBound
        Dim configuracionElementoSgr As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        ' Header, footer and pager rows have none of these controls, so only data rows are
        ' handled.
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblIdEfectividad As Label = CType(e.Row.FindControl("lblIdEfectividad"), Label)
            Dim gridRow As GridViewRow = CType(e.Row.Cells(2).NamingContainer, GridViewRow)
            Dim drpEfectividad As DropDownList = CType(gridRow.FindControl("drpEfectividad"), DropDownList)

            ' The effectiveness options are loaded once per data row; each row's drop-down gets
            ' its own binding to the same company list.
            Dim dsEfectividadTratamiento As DsEfectividadTratamiento = configuracionElementoSgr.ConsultarEfectividadAccionesTratamiento(idEmpresa)
            drpEfectividad.DataSource = dsEfectividadTratamiento
            drpEfectividad.DataValueField = dsEfectividadTratamiento.TblEfectividadTratamiento.idEfectividadColumn.ColumnName
            drpEfectividad.DataTextField = dsEfectividadTratamiento.TblEfectividadTratamiento.EfectividadColumn.ColumnName
            drpEfectividad.DataBind()

            ' Runs after DataBind so that adicionaVacioADropDown acts on the bound list.
            adicionaVacioADropDown(drpEfectividad)

            ' Preselects the stored effectiveness. Setting SelectedValue to a value not in the
            ' list throws, and the empty catch then leaves the default selection.
            If lblIdEfectividad.Text <> "" Then
                Try
                    drpEfectividad.SelectedValue = lblIdEfectividad.Text
                Catch ex As Exception
                End Try
            End If

            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblTerminado As Label = CType(e.Row.FindControl("lblTerminado"), Label)

            ' The hidden label holds the boolean as text ("True" or "False"), and the visible
            ' label shows it as the localized yes or no.
            If lblSi.Text = Boolean.TrueString Then
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblTerminado.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If

        End If

    End Sub
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        Dim monitoreoBcp As IMonitoreoBcp
        monitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)

        Try

            Dim dsActividadMonitoreo As DsActividadMonitoreo
            dsActividadMonitoreo = New DsActividadMonitoreo

            ' Counts only the dataset rows actually added, so Item(indice) points at the row just
            ' appended. For example, if grid rows 0 and 2 qualify and row 1 is skipped, they
            ' become table rows 0 and 1.
            Dim indice As Integer
            Dim gridRow As GridViewRow
            For Each gridRow In gvListaActividades.Rows
                If (gridRow.RowType = DataControlRowType.DataRow) Then
                    Dim drpEfectividad As DropDownList = CType(gridRow.FindControl("drpEfectividad"), DropDownList)
                    Dim lblIdEfectividad As Label = CType(gridRow.FindControl("lblIdEfectividad"), Label)
                    Dim lblIdActividadCritica As Label = CType(gridRow.FindControl("lblIdActividadCritica"), Label)
                    ' A row is saved when a value is chosen or when one was stored before.
                    ' Clearing a previous value still saves the row, with effectiveness 0.
                    If Not (drpEfectividad.SelectedValue = "") Or Not (lblIdEfectividad.Text = 0) Then
                        dsActividadMonitoreo.TblActividadMonitoreo.AddTblActividadMonitoreoRow(dsActividadMonitoreo.TblActividadMonitoreo.NewTblActividadMonitoreoRow)
                        dsActividadMonitoreo.TblActividadMonitoreo.Item(indice).idActividadCritica = CInt(lblIdActividadCritica.Text)
                        dsActividadMonitoreo.TblActividadMonitoreo.Item(indice).idEfectividad = If(drpEfectividad.SelectedValue = "", 0, CInt(drpEfectividad.SelectedValue))
                        dsActividadMonitoreo.TblActividadMonitoreo.Item(indice).idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)

                        indice = indice + 1
                    End If
                End If
            Next

            ' All qualifying rows go to the service in a single call.
            monitoreoBcp.GuardarEfectividadAccionesPorActividad(dsActividadMonitoreo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            ucErroresLN.Visible = False
            lblExito.Visible = True
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnVolver.Visible = False
            btnGuardar.Visible = True
            Return
        End Try

        ' Rebinds only after a successful save, so the grid shows the stored values.
        consultarActividadesParaEjecucionSeguimiento(idEmpresa, idMonitoreoBcp)

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub

    Protected Sub gvListaActividades_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaActividades.RowCommand
        Try
            If e.CommandName = "VERACCIONES" Then
                ' The command argument is taken as the improvement-plan id and passed on, together
                ' with the company id restored in Page_Load.
                Dim idPlanMejoramiento As Integer = e.CommandArgument
                Response.Redirect("SeleccionarEstadoAccionMejBcp.aspx?IdPlanMejoramientoBcp=" & idPlanMejoramiento & "&IdEmpresa=" & idEmpresa)
            End If
        Catch eLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(eLN)
        End Try
    End Sub

    Protected Sub btnEstadisticasAT_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEstadisticasAT.Click
        Response.Redirect("VerEstadisticasEstAccBcp.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
