Imports System.Web.UI.WebControls
Imports Com.Alvozo
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Shows the improvement actions recorded for a company's earlier monitoring and links to the plan
''' page or to statistics. On the first load, the IdEmpresa query value drives each step in order:
''' the company name is loaded, the earlier monitoring is looked up, its actions are bound to the
''' grid, and the monitoring service is asked to update their status. Both ids are stored in label
''' text, which survives postbacks. Each load copies that text back into the private fields, and the
''' button handlers use those fields to build their redirect URLs.
''' </summary>
Public Class VerAccionesMejMonitoreoAnterior
    Inherits BasePage

    ''' <summary>
    ''' Field values are lost between requests, so the end of Page_Load refills them from the
    ''' labels.
    ''' </summary>
    Private idEmpresa As Integer
    Private idMonitoreoBcp As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                lblIdEmpresa.Text = CStr(idEmpresa)

                'Cargar nombre de empresa
                CargarNombreEmpresa(idEmpresa)

                ' The function writes the label itself and returns its text, which stays empty
                ' when no earlier monitoring is found.
                lblIdMonitoreoBcp.Text = ConsultarMonitoreoPorIdEmpresa(idEmpresa)

                If lblIdMonitoreoBcp.Text <> "" Then
                    ConsultarAccionesMejDeMonitoreoAnterior(CInt(lblIdMonitoreoBcp.Text))
                End If

                ' This runs even when there is no earlier monitoring.
                ActualizarEstadoAccionesMejDeMonitoreoAnterior(idEmpresa)

                'Funcionamiento de Mensajes
                If lblIdMonitoreoBcp.Text = "" Then
                    lblNoAccionesAnteriores.Visible = True
                End If

            End If


        End If

        ' On a postback the fields start at zero, and without this step the redirects would send
        ' IdEmpresa=0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = CInt(lblIdMonitoreoBcp.Text)
        End If


    End Sub

    'Cargar nombre de empresa
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim Control As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = Control.CargarEmpresa(IdEmpresa)

        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim dsMonitoreo As LogicaNegocio.DsMonitoreoBcp
        Dim mb As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsMonitoreo = mb.CargarMonitoreoAnteriorDeBcp(idEmpresa)

        If dsMonitoreo.TblMonitoreoBcp.Count > 0 Then
            ' Only the first row is used, and the statistics button appears only when an earlier
            ' monitoring exists.
            lblIdMonitoreoBcp.Text = dsMonitoreo.TblMonitoreoBcp.Item(0).idMonitoreoBcp
            btnEstadisticasAT.Visible = True
        End If

        Return lblIdMonitoreoBcp.Text

    End Function

    Protected Sub ConsultarAccionesMejDeMonitoreoAnterior(ByVal idMonitoreoBcp As Integer)
        Dim ds As LogicaNegocio.DsAccionMejoramientoBcp
        Dim mb As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ds = mb.ConsultarAccionesMejDeMonitoreoAnterior(idMonitoreoBcp)

        If ds.TblAccionMejoramientoBcp.Count > 0 Then
            gvListaAcciones.DataSource = ds
            gvListaAcciones.DataBind()
            gvListaAcciones.Visible = True
            lblNoAccionesAnteriores.Visible = False
        Else
            gvListaAcciones.Visible = False
            lblNoAccionesAnteriores.Visible = True
            ' The statistics button is hidden again when the monitoring exists but has no actions.
            btnEstadisticasAT.Visible = False
        End If


    End Sub

    Protected Sub ActualizarEstadoAccionesMejDeMonitoreoAnterior(ByVal idEmpresa As Integer)
        Dim mb As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim datosSesion As Sesion
        datosSesion = Session(WebCambios.DATOS_SESION)
        ' Users whose session profile is 6 see the actions without their state being updated.
        If datosSesion.IdPerfil <> 6 Then
            mb.ActualizarEstadoPasoAccionesMejDeMonitoreoAnterior(idEmpresa)
        End If

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' When no earlier monitoring was found, IdMonitoreoBcp is sent empty.
        Response.Redirect("PlanMejoramientoBcp.aspx?IdEmpresa=" & idEmpresa & "&IdMonitoreoBcp=" & lblIdMonitoreoBcp.Text)
    End Sub

    Protected Sub btnEstadisticasAT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEstadisticasAT.Click
        Response.Redirect("VerEstadisticasEstAccBcp.aspx?IdEmpresa=" & idEmpresa & "&Anterior=" & 1)
    End Sub


End Class
