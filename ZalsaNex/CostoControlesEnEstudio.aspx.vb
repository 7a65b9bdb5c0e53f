' Shows one study's company and study names and a paged grid of the cost factors of its controls.
' On first load it reads IdEmpresa and IdEstudio from the query, writes them into labels, and
' fills the names and grid. On every load it copies the labels back into the fields, so the
' paging, back and report handlers use the same ids across postbacks.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class CostoControlesEnEstudio
    Inherits BasePage

    ''' <summary>
    ''' These fields start empty on each request and are refilled from the labels in Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer, idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden on each load so an earlier error stays hidden unless the grid load fails again.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                lblIdEstudio.Text = idEstudio
                obtenerNombreEmpresaAndEstudio(idEstudio)
                obtenerFactoCostoCosteadoDeControles(idEstudio)

            End If
        End If
        ' This runs on postbacks too, and it is what gives the event handlers their ids.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If
    End Sub


    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sistemaGestionRiesgos.CargarEstudio(idEstudio)
        ' Only the first row is read, so an empty TblEstudio raises an exception here.
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
    End Sub


    Protected Sub obtenerFactoCostoCosteadoDeControles(ByVal idEstudio As Integer)
        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        Try
            Dim dsEstudioControl As DsEstudioControl = sistemaGestionRiesgos.ConsultarFactoresDeCostoDeControlesPorEstudio(idEstudio)
            gvListaControles.DataSource = dsEstudioControl
            gvListaControles.DataBind()
            gvListaControles.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("CostoEfectividadDeControles.aspx?IdEmpresa=" & idEmpresa & ("&IdEstudio=") & idEstudio)
    End Sub

    Protected Sub gvListaControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaControles.PageIndexChanging
        Dim sistemaGestionRiesgos As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ' The grid keeps no data between requests, so each page change queries the service again,
        ' here with no error handling.
        Dim dsEstudioControl As DsEstudioControl = sistemaGestionRiesgos.ConsultarFactoresDeCostoDeControlesPorEstudio(idEstudio)
        gvListaControles.PageIndex = e.NewPageIndex
        gvListaControles.DataSource = dsEstudioControl
        gvListaControles.DataBind()
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa5/ReporteFactoresDeCostoDeControlesPorEstudio.aspx?IdEmpresa=" & idEmpresa & ("&IdEstudio=") & idEstudio)

    End Sub

End Class
