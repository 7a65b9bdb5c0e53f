' Shows a company's residual-risk consolidation per process, either across all process types or
' filtered to one type, depending on whether the IdTipoProceso query value is present. On first
' load it reads the query string, fills the company and process-type names, binds the grid and
' sets up the chart reports. The raw query values are kept in lblIdEmpresa and lblIdTipoProceso,
' so every later postback rebuilds the page fields from those labels. Each handler then branches
' on whether lblIdTipoProceso is empty to choose the filtered or the general query and the target
' URL.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.Reportes

Public Class ConsolidadoRRPorProceso
    Inherits BasePage

    ''' <summary>
    ''' These fields reset on every request. Page_Load refills them from the labels, and it runs
    ''' before the postback event handlers that read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    ''' <summary>
    ''' claseRiesgo is always 2 and is passed only on back navigation. vistaRiesgo stays 1 unless a
    ''' process type is present, in which case Page_Load sets it to 2.
    ''' </summary>
    Dim claseRiesgo As Integer = 2
    Dim vistaRiesgo As Integer = 1

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query string value is converted implicitly to Integer, so a non-numeric
                ' value throws here.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = Request("IdTipoProceso")
                ConsultarNombreTipoProceso(idTipoProceso)
            End If
            ' A missing parameter leaves the label text empty, and every later check treats an
            ' empty label as meaning no filter.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdTipoProceso.Text = Request("IdTipoProceso")
            If Not lblIdTipoProceso.Text = "" Then
                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoProceso)
                lblRutaTP.Visible = True
                lblPasoTP.Visible = True
            Else
                ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True
            End If
        End If
        ' Runs on postbacks too, restoring state from the labels. Example:
        ' ?IdEmpresa=5&IdTipoProceso=3 gives idEmpresa 5, idTipoProceso 3 and vistaRiesgo 2.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If Not lblIdTipoProceso.Text = "" Then
            idTipoProceso = lblIdTipoProceso.Text
            vistaRiesgo = 2
        End If
        habilitarControles()
    End Sub

    ''' <summary>
    ''' Adds btnPerfilRiesgo to the inherited ControlesExcluidosReadOnly list only for profile 6.
    ''' The returned list is ignored by Page_Load.
    ''' </summary>
    Public Function habilitarControles()
        ' Expects a Sesion object under this key; if none is stored, reading IdPerfil throws.
        Dim oSesion As Sesion = Session.Item(WebCambios.DATOS_SESION)

        If oSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnPerfilRiesgo)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(empresaId)
        ' Uses the first row only; an unknown company id yields an empty table and an index error.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dstipoProceso As DsTipoMacroproceso = configuracionEmpresa.CargarTipoMacroproceso(idTipoProceso)
        ' Builds text such as "<resource label>:  3-Name" from the type id and name of the first
        ' row.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " _
        & dstipoProceso.TblTipoMacroproceso(0).IDTIPOMACRO & "-" & dstipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
    End Sub

    ''' <summary>
    ''' Binds the grid to the company-wide result. If there are rows, it passes the company id to
    ''' both chart reports but makes only the residual-risk chart visible. If there are none, it
    ''' shows lblNoProcesos and hides both chart links.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorProceso(ByVal idEmpresa As Integer)
        Dim oConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual
        oConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio( _
              LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsEstudio As DsEstudio = oConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)

        gvRRGeneralProceso.DataSource = dsEstudio
        gvRRGeneralProceso.DataBind()

        If dsEstudio.TblEstudio.Count > 0 Then
            Dim reporteGrafica As ReporteGraficaConsolidadoRiesgoRRProceso = Me.rvReporteGraficaConsolidadoRiesgoRRProceso.Report
            reporteGrafica.IdEmpresa = idEmpresa
            Me.rvReporteGraficaConsolidadoRiesgoRRProceso.Visible = True

            Dim reporteGraficaTotalAmenazas As ReporteGraficaTotalAmenazasRRProceso = Me.rvReporteGraficaTotalAmenazasRRProceso.Report
            reporteGraficaTotalAmenazas.IdEmpresa = idEmpresa

        Else
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the general query, but both reports also receive the process type id, and the
    ''' type-specific viewers are used.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(ByVal idEmpresa As Integer, ByVal idTipoProceso As Integer)
        Dim oConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual
        oConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio( _
              LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsEstudio As DsEstudio = oConsolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoProceso)

        gvRRGeneralProceso.DataSource = dsEstudio
        gvRRGeneralProceso.DataBind()

        If dsEstudio.TblEstudio.Count > 0 Then
            Dim reporteGrafica As ReporteGraficaConsolidadoTipoProcesoRRProceso = Me.rvReporteGraficaConsolidadoTipoProcesoRRProceso.Report
            reporteGrafica.IdEmpresa = idEmpresa
            reporteGrafica.IdTipoMacroproceso = idTipoProceso
            Me.rvReporteGraficaConsolidadoTipoProcesoRRProceso.Visible = True

            Dim reporteGraficaTotalAmenazas As ReporteGraficaTotalAmenazasTipoProcesoRRProceso = Me.rvReporteGraficaTotalAmenazasTipoProcesoRRProceso.Report
            reporteGraficaTotalAmenazas.IdEmpresa = idEmpresa
            reporteGraficaTotalAmenazas.IdTipoMacroproceso = idTipoProceso

        Else
            lblNoProcesos.Visible = True
            lnkRR.Visible = False
            lnkTotalAmenazas.Visible = False
        End If
    End Sub


    Protected Sub gvRRGeneralProceso_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvRRGeneralProceso.RowCommand
        If e.CommandName = "VER" Then
            ' CommandArgument is converted to Integer and sent as IdEstudio, so despite its name
            ' it carries a study id.
            Dim index As Integer = e.CommandArgument

            If Not lblIdTipoProceso.Text = "" Then
                ' idTipoProceso here is the value that Page_Load restored from the label during
                ' this postback.
                Response.Redirect("ConsolidadoRRPorProcesoAndCategoriaRiesgo.aspx?IdEstudio=" & index & "&IdTipoProceso=" & idTipoProceso)
            Else
                Response.Redirect("ConsolidadoRRPorProcesoAndCategoriaRiesgo.aspx?IdEstudio=" & index)
            End If

        End If
    End Sub


    Protected Sub btnPerfilRiesgo_Click(sender As Object, e As EventArgs) Handles btnPerfilRiesgo.Click

        If Not lblIdTipoProceso.Text = "" Then
            ' Carries the process-type filter on to the profile page only when one is active.
            Response.Redirect("ConsolidadoRRPorProcesoPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorProcesoPerfilDeRiesgo.aspx?IdEmpresa=" & idEmpresa)
        End If

    End Sub

    ''' <summary>
    ''' Re-runs the query, because the grid and report settings are rebuilt from the service rather
    ''' than from view state, then shows the residual-risk chart and hides the total-threats chart.
    ''' </summary>
    Protected Sub lnkRR_Click(sender As Object, e As EventArgs) Handles lnkRR.Click
        If Not lblIdTipoProceso.Text = "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoProceso)
            Me.rvReporteGraficaConsolidadoTipoProcesoRRProceso.Visible = True
            Me.rvReporteGraficaTotalAmenazasTipoProcesoRRProceso.Visible = False
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)
            Me.rvReporteGraficaConsolidadoRiesgoRRProceso.Visible = True
            Me.rvReporteGraficaTotalAmenazasRRProceso.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of lnkRR_Click: re-queries, then shows the total-threats chart instead.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(sender As Object, e As EventArgs) Handles lnkTotalAmenazas.Click
        If Not lblIdTipoProceso.Text = "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProceso(idEmpresa, idTipoProceso)
            Me.rvReporteGraficaConsolidadoTipoProcesoRRProceso.Visible = False
            Me.rvReporteGraficaTotalAmenazasTipoProcesoRRProceso.Visible = True
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorProceso(idEmpresa)
            Me.rvReporteGraficaConsolidadoRiesgoRRProceso.Visible = False
            Me.rvReporteGraficaTotalAmenazasRRProceso.Visible = True
        End If
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        If Not lblIdTipoProceso.Text = "" Then
            ' Both branches open the same report page; only the extra IdTipoProceso parameter
            ' differs.
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualProceso.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualProceso.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the selection page, passing vistaRiesgo (1 general, 2 filtered) and the fixed
        ' claseRiesgo of 2.
        Response.Redirect("SeleccionDeElementoRiesgo.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & claseRiesgo)
    End Sub

End Class
