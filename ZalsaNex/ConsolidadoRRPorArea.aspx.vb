Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Code-behind page that shows the residual-risk consolidation grouped by area, for one company
''' alone or for one company and one process type, with charts and navigation to the related pages.
''' </summary>
Public Class ConsolidadoRRPorArea
    Inherits BasePage

    ''' <summary>
    ''' Rebuilt from the label text on each request, so it holds the current company id in every
    ''' event handler; it stays 0 when no IdEmpresa was ever supplied.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    ''' <summary>
    ''' Fixed value that btnVolver_Click sends back as claseRiesgo.
    ''' </summary>
    Private claseRiesgo As Integer = 2
    ''' <summary>
    ''' Starts at 1 and becomes 2 in Page_Load whenever a process type id is present, so the return
    ''' link tells the selection page which view to reopen.
    ''' </summary>
    Private vistaRiesgo As Integer = 1


#Region "Page_Load"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The query string is read only on the first load; assigning Request values to Integer
        ' fields converts implicitly, so a non-numeric id raises an exception here.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")
                ConsultarNombreTipoProceso(idTipoProceso)
            End If

            ' The ids are copied into labels because the fields are lost between requests; these
            ' labels carry them across postbacks and decide the mode (by process type or general).
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")

            If lblIdTipoProceso.Text <> "" Then
                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoProceso)
                lblRutaTP.Visible = True
                lblPasoTP.Visible = True
            Else
                ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True
            End If
        End If

        ' Runs on every request, including the first, so the handlers below always see the ids
        ' restored from the labels.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = lblIdTipoProceso.Text
            vistaRiesgo = 2
        End If

        habilitarControles()
    End Sub
#End Region

    ''' <summary>
    ''' Metodos para habilitar los controles de acuerdo al perfil
    ''' </summary>
    Public Function habilitarControles()
        ' Assumes the session object is present; profile 6 adds btnPerfilRiesgo to the list
        ' inherited from BasePage, and the list itself is returned.
        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        If datosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnPerfilRiesgo)
        End If
        Return ControlesExcluidosReadOnly
    End Function

#Region "Metodos"
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim confEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = confEmp.CargarEmpresa(idEmpresa)
        ' Reads row 0 directly, so an id that matches no company raises an exception instead of
        ' leaving the label blank.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim confEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsTipoProceso As DsTipoMacroproceso = confEmp.CargarTipoMacroproceso(idTipoProceso)
        ' Builds text such as "<resource lblTipoProceso>:  3-Misional" for id 3 named Misional;
        ' like the company lookup, it needs at least one row.
        lblNombreTipoProceso.Text = CStr(Me.GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " & dsTipoProceso.TblTipoMacroproceso.Item(0).IDTIPOMACRO & "-" & dsTipoProceso.TblTipoMacroproceso.Item(0).NOMBRETIPO)
    End Sub

    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorArea(ByVal idEmpresa As Integer)
        Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As DsAreaOrganizacional = crr.ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
        ' The grid is rebound on every call, including from the link handlers, so it is never left
        ' empty after a postback.
        gvRRGeneralArea.DataSource = ds
        gvRRGeneralArea.DataBind()

        ' The reports receive the company id only when areas exist; only the consolidated chart is
        ' made visible here, and the total-threats chart waits for lnkTotalAmenazas.
        If ds.TblAreaOrganizacional.Count > 0 Then
            Dim reporte As ReporteGraficaConsolidadoGralRRArea = CType(rvReporteGraficaConsolidadoGralRRArea.Report, ReporteGraficaConsolidadoGralRRArea)
            reporte.IdEmpresa = idEmpresa
            rvReporteGraficaConsolidadoGralRRArea.Visible = True

            Dim reporteTotalAmenazas As ReporteGraficaTotalAmenazasGralRRArea = CType(rvReporteGraficaTotalAmenazasGralRRArea.Report, ReporteGraficaTotalAmenazasGralRRArea)
            reporteTotalAmenazas.IdEmpresa = idEmpresa
        Else
            ' With no areas, both chart links are hidden, so the user cannot switch to an empty
            ' chart.
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If
    End Sub

    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer)
        Dim crr As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As DsAreaOrganizacional = crr.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoProceso)
        gvRRGeneralArea.DataSource = ds
        gvRRGeneralArea.DataBind()

        If ds.TblAreaOrganizacional.Count > 0 Then
            Dim reporte As ReporteGraficaConsolidadoTipoProcesoRRArea = CType(rvReporteGraficaConsolidadoTipoProcesoRRArea.Report, ReporteGraficaConsolidadoTipoProcesoRRArea)
            reporte.IdEmpresa = idEmpresa
            ' Unlike the general mode, both reports here are also filtered by process type.
            reporte.IdTipoMacroproceso = idTipoProceso
            rvReporteGraficaConsolidadoTipoProcesoRRArea.Visible = True

            Dim reporteTotalAmenaza As ReporteGraficaTotalAmenazasTipoProcesoRRArea = CType(rvReporteGraficaTotalAmenazasTipoProcesoRRArea.Report, ReporteGraficaTotalAmenazasTipoProcesoRRArea)
            reporteTotalAmenaza.IdEmpresa = idEmpresa
            reporteTotalAmenaza.IdTipoMacroproceso = idTipoProceso
        Else
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If
    End Sub
#End Region

#Region "Eventos"
    Protected Sub gvRRGeneralArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRRGeneralArea.RowCommand
        ' CommandArgument is converted implicitly to the area id; other command names are ignored.
        If e.CommandName = "VER" Then
            Dim idArea As Integer = e.CommandArgument
            ' IdTipoProceso is forwarded only in process-type mode, so the detail page keeps the
            ' same filter.
            If lblIdTipoProceso.Text <> "" Then
                Response.Redirect("ConsolidadoRRPorAreaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&IdTipoProceso=" & idTipoProceso)
            Else
                Response.Redirect("ConsolidadoRRPorAreaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea)
            End If
        End If
    End Sub

    Protected Sub btnPerfilRiesgo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPerfilRiesgo.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorAreaPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorAreaPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub lnkRR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkRR.Click
        If lblIdTipoProceso.Text <> "" Then
            ' The query is rerun before toggling because it rebinds the grid and resets report
            ' parameters; the visibility lines after it override what the query set.
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoProceso)
            rvReporteGraficaConsolidadoTipoProcesoRRArea.Visible = True
            rvReporteGraficaTotalAmenazasTipoProcesoRRArea.Visible = False
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
            rvReporteGraficaConsolidadoGralRRArea.Visible = True
            rvReporteGraficaTotalAmenazasGralRRArea.Visible = False
        End If

    End Sub

    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkTotalAmenazas.Click
        If lblIdTipoProceso.Text <> "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorArea(idEmpresa, idTipoProceso)
            ' Must come after the query, which sets the consolidated chart visible; this line then
            ' hides it in favour of the total-threats chart.
            rvReporteGraficaConsolidadoTipoProcesoRRArea.Visible = False
            rvReporteGraficaTotalAmenazasTipoProcesoRRArea.Visible = True
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorArea(idEmpresa)
            rvReporteGraficaConsolidadoGralRRArea.Visible = False
            rvReporteGraficaTotalAmenazasGralRRArea.Visible = True
        End If

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        If lblIdTipoProceso.Text <> "" Then
            ' Both modes open the same report page; the process type is added to the URL only when
            ' one is selected.
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualArea.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' For example, with company 4 and a process type present this sends
        ' IdEmpresa=4&vistaRiesgo=2&claseRiesgo=2; without a process type, vistaRiesgo stays 1.
        Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & claseRiesgo)
    End Sub
#End Region

End Class
