' Shows the requirements linked to one critical activity of a company, and lets the user delete a
' link, add new links or go back to the activity list. The company and activity ids come from the
' query string on the first request and are kept in hidden-style labels. On every load they are
' copied into page fields, which the grid and button handlers then use. Data comes from the
' plan-continuity and company-configuration services that LocalizadorServicios returns.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Public Class ListarRelacionesRequerimientosEscenarios
    Inherits BasePage
    ''' <summary>
    ''' Page fields start empty on each request; Page_Load refills them from the labels before any
    ''' event handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idActividadCritica As Integer
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Hidden on every request so an error from an earlier postback does not stay on screen.
        ucErroresLN.Visible = False
        ' The query string is read only on the first request; after that the ids come back in the
        ' labels' persisted text.
        If IsPostBack = False Then
            If IsNothing(Request("IdEmpresa")) = False Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
            End If
            If IsNothing(Request("IdActividadCritica")) = False Then
                lblIdActividadCritica.Text = Request("IdActividadCritica")
                ' CInt throws if the parameter is not numeric.
                cargarRequerimientosAsociadosAActividadClave(CInt(lblIdActividadCritica.Text))
                cargarNombreActividadClave(CInt(lblIdActividadCritica.Text))
            End If
        End If
        ' If the parameter was missing, the label stays empty and the field keeps its default of
        ' 0.
        If lblIdActividadCritica.Text <> "" Then
            idActividadCritica = CInt(lblIdActividadCritica.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Configuracion.IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The name is taken from the first row that CargarEmpresa returns.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' carga el nombre de la actividad critica seleccionada
    ''' </summary>
    Protected Sub cargarNombreActividadClave(idActividadCritica As Integer)
        Dim planContinuidadNeg As IPlanContinuidadNegocio
        planContinuidadNeg =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsActividadCritica As DsActividadCritica = planContinuidadNeg.ConsultarActividadCriticaPorId(idActividadCritica)
        ' When no activity matches, the label keeps its previous text.
        If dsActividadCritica.TblActividadCritica.Count > 0 Then
            lblDatosActividad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblActividad")) & ": " & dsActividadCritica.TblActividadCritica(0).idActividadCritica & "-" & dsActividadCritica.TblActividadCritica(0).descripcionActividad
        End If
    End Sub
    ''' <summary>
    ''' carga todos los requerimientos asociados a la actividad crítica seleccionada
    ''' </summary>
    Protected Sub cargarRequerimientosAsociadosAActividadClave(idActividadCritica As Integer)
        Dim planContinuidadNeg As IPlanContinuidadNegocio
        planContinuidadNeg =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim dsRequerimientos As DsRequerimientoBcp = planContinuidadNeg.ConsultarRequerimientosAsociadosAActividadClave(idActividadCritica)
        ' With no rows, the grid is hidden and a localized message explains that no requirements
        ' are linked.
        If dsRequerimientos.TblRequerimientoBcp.Count > 0 Then
            gvListaRelReqActividad.DataSource = dsRequerimientos
            gvListaRelReqActividad.DataBind()
            gvListaRelReqActividad.Visible = True
            lblNoRelacion.Visible = False
        Else
            gvListaRelReqActividad.Visible = False
            lblNoRelacion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExisteReqAsociados"))
            lblNoRelacion.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Actualiza la informacion y la tabal de relaciones de requerimientos con actividades criticas
    ''' al seleccionar otra pagina en la grilla principal
    ''' </summary>
    Protected Sub gvListaRelReqActividad_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles gvListaRelReqActividad.PageIndexChanging
        Dim planContinuidadNeg As IPlanContinuidadNegocio
        planContinuidadNeg =
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        ' The data source is not kept between postbacks, so the list is queried again before
        ' rebinding.
        Dim ds As DsRequerimientoBcp = planContinuidadNeg.ConsultarRequerimientosAsociadosAActividadClave(idActividadCritica)

        ' The new index must be set before DataBind so the binding renders the requested page.
        gvListaRelReqActividad.PageIndex = e.NewPageIndex
        gvListaRelReqActividad.DataSource = ds
        gvListaRelReqActividad.DataBind()
    End Sub
    Protected Sub gvListaRelReqActividad_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvListaRelReqActividad.RowCommand
        Try
            If e.CommandName = "ELIMINAR" Then
                ' CommandArgument is expected to carry the requirement id of the clicked row.
                Dim idRequerimientoBcp As Integer = CInt(e.CommandArgument)
                Dim planContinuidadNeg As IPlanContinuidadNegocio
                planContinuidadNeg =
                    LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
                planContinuidadNeg.EliminarRelacionActividadClaveRequerimiento(idRequerimientoBcp, idActividadCritica)
                ' Redirecting to this page with the same ids reloads it as a first request, so the
                ' grid is rebuilt without the deleted link.
                Response.Redirect("ListarRelacionesRequerimientosEscenarios.aspx?IdActividadCritica=" + CStr(idActividadCritica) + "&IdEmpresa=" + CStr(idEmpresa))
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub
    Protected Sub btnEstablecerRelacion_Click(sender As Object, e As EventArgs) Handles btnEstablecerRelacion.Click
        ' Both ids are passed on so the target page knows the company and activity to link.
        Response.Redirect("EstablecerRelacionActividadRequerimiento.aspx?IdActividadCritica=" + CStr(idActividadCritica) + "&IdEmpresa=" + CStr(idEmpresa))
    End Sub
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Only the company id is needed to go back to its list of critical activities.
        Response.Redirect("ListarActividadesCriticas.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub
End Class
