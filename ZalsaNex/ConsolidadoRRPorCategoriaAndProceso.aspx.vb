Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.Reportes
Imports System.Web.UI.WebControls

''' <summary>
''' Shows a company's consolidated residual risk for one risk category, broken down by process,
''' either across all processes or limited to one process type. On the first request it reads the
''' company, category and optional process-type IDs from the request, shows their names, fills the
''' grid and configures the chart reports. The raw IDs are copied into labels, whose text survives
''' postbacks, and every request rebuilds the integer fields from them before any event handler
''' runs. Whether lblIdTipoProceso has text decides, in every handler, between the process-type
''' branch and the general branch. Grid rows and buttons redirect to the threat drill-down, the
''' printable report or the category page, carrying the same IDs.
''' </summary>
Public Class ConsolidadoRRPorCategoriaAndProceso
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdCategoriaRiesgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRutaGral As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRutaTP As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPasoGral As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPasoTP As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblConsolidadoRRGeneralProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreTipoProceso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblCategoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvRRGeneralCategoria As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lnkRR As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lnkTotalAmenazas As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents rvReporteGraficaConsolidadoGralRRCategoriaProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents rvReporteGraficaTotalAmenazasGralRRCategoriaProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents rvReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso As Global.Telerik.ReportViewer.WebForms.ReportViewer
    Protected WithEvents btnReporte As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields start at zero on each request because the page object is new each time.
    ''' Page_Load refills them from the ID labels so that the click and row-command handlers, which
    ''' run after it, can use them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    Dim idCategoriaRiesgo As Integer


    ''' <summary>
    ''' The first-request block loads names and data, and the block after it runs on every request
    ''' to restore the IDs. Both must stay in Page_Load because the event handlers read the restored
    ''' fields.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' Request.Item searches the query string, form, cookies and server variables.
            ' Assigning its string to an Integer uses VB's implicit conversion, so the value must
            ' be numeric.
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request.Item("IdTipoProceso")) Then
                idTipoProceso = Request.Item("IdTipoProceso")
                ConsultarNombreTipoProceso(idTipoProceso)
            End If

            If Not IsNothing(Request.Item("IdCategoriaRiesgo")) Then
                idCategoriaRiesgo = Request.Item("IdCategoriaRiesgo")
                CargarNombreCategoriaRiesgo(idCategoriaRiesgo)
            End If

            ' The labels keep the raw request values across postbacks. A parameter that is missing
            ' leaves the label text empty, which later handlers test for.
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdTipoProceso.Text = Request.Item("IdTipoProceso")
            lblIdCategoriaRiesgo.Text = Request.Item("IdCategoriaRiesgo")

            ' If a process type was supplied, the grid and charts are filtered by it. Otherwise
            ' the general, all-process view is loaded.
            If lblIdTipoProceso.Text <> "" Then
                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo, idTipoProceso)
                lblRutaTP.Visible = True
                lblPasoTP.Visible = True
            Else
                ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True
            End If

        End If

        ' Example: a request with "?IdEmpresa=5&IdCategoriaRiesgo=2" leaves lblIdTipoProceso
        ' empty. On a postback idEmpresa becomes 5, idCategoriaRiesgo becomes 2 and idTipoProceso
        ' stays 0, so handlers take the general branch.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CType(lblIdTipoProceso.Text, Integer)
        End If
        If lblIdCategoriaRiesgo.Text <> "" Then
            idCategoriaRiesgo = CType(lblIdCategoriaRiesgo.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Reads only the first row of the returned dataset, so the company ID must match at least one
    ''' row.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim objBLL As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = objBLL.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = ds.TblEmpresa(0).nombreEmpresa

    End Sub


    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim objBLL As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsTipoMacroproceso = objBLL.CargarTipoMacroproceso(idTipoProceso)
        ' The label text is the localized resource text, then ":  ", the type ID, "-" and the type
        ' name. For ID 3 this gives "<resource>:  3-<name>".
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " & ds.TblTipoMacroproceso(0).IDTIPOMACRO & "-" & ds.TblTipoMacroproceso(0).NOMBRETIPO
    End Sub

    Private Sub CargarNombreCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer)

        Dim objBLL As Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsCategoriaRiesgo

        ds = objBLL.CargarCategoria(idCategoriaRiesgo)
        ' Same layout as the process-type label: the resource text, the category ID and its
        ' description from the first returned row.
        lblCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & ds.TblCategoriaRiesgo(0).idCategoriaRiesgo & "-" & ds.TblCategoriaRiesgo(0).descripcionCategoria

    End Sub


    ''' <summary>
    ''' General branch: the service query takes only company and category. The same two IDs are
    ''' passed to both chart reports, so the grid and charts describe the same data.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer)

        Dim objBLL As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As DsRiesgoAmenazaEstudio = objBLL.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(idEmpresa, idCategoriaRiesgo)
        gvRRGeneralCategoria.DataSource = ds
        gvRRGeneralCategoria.DataBind()

        ' The viewer's Report property is cast to the concrete report class so that its ID
        ' properties can be set before rendering. Only the consolidated chart is made visible
        ' here, and the total-threats viewer keeps whatever visibility it already had.
        Dim reporteGraficaConsolidadoGralRRCategoriaProceso As ReporteGraficaConsolidadoGralRRCategoriaProceso = rvReporteGraficaConsolidadoGralRRCategoriaProceso.Report
        reporteGraficaConsolidadoGralRRCategoriaProceso.IdCategoriaRiesgo = idCategoriaRiesgo
        reporteGraficaConsolidadoGralRRCategoriaProceso.IdEmpresa = idEmpresa
        rvReporteGraficaConsolidadoGralRRCategoriaProceso.Visible = True

        Dim reporteGraficaTotalAmenazasGralRRCategoriaProceso As ReporteGraficaTotalAmenazasGralRRCategoriaProceso = rvReporteGraficaTotalAmenazasGralRRCategoriaProceso.Report
        reporteGraficaTotalAmenazasGralRRCategoriaProceso.IdCategoriaRiesgo = idCategoriaRiesgo
        reporteGraficaTotalAmenazasGralRRCategoriaProceso.IdEmpresa = idEmpresa

    End Sub

    ''' <summary>
    ''' Process-type branch: the filter values travel in a one-row dataset instead of separate
    ''' arguments. The same dataset instance is passed to the service and to both chart reports.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(ByVal idEmpresa As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idTipoProceso As Integer)

        Dim objBLL As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsParameters As New DsRiesgoAmenazaEstudio

        ' A new row must be added before row 0 can be indexed. The next three lines fill that
        ' single row with the filter values.
        dsParameters.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsParameters.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
        dsParameters.TblRiesgoAmenazaEstudio(0).idEmpresa = idEmpresa
        dsParameters.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = idCategoriaRiesgo
        dsParameters.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = idTipoProceso

        Dim ds As DsRiesgoAmenazaEstudio = objBLL.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(dsParameters)
        gvRRGeneralCategoria.DataSource = ds
        gvRRGeneralCategoria.DataBind()

        Dim reporteGraficaConsolidadoTipoProcesoRRCategoriaProceso As ReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso = rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso.Report
        reporteGraficaConsolidadoTipoProcesoRRCategoriaProceso.DatosConsulta = dsParameters
        rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso.Visible = True

        Dim reporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso As ReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso = rvReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso.Report
        reporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso.DatosConsulta = dsParameters


    End Sub

    ''' <summary>
    ''' Only the "VER" command is handled. Its CommandArgument is the study ID of the clicked row,
    ''' and the fields used in the URL were restored in Page_Load earlier in the same request.
    ''' </summary>
    Protected Sub gvRRGeneralCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRRGeneralCategoria.RowCommand

        If e.CommandName = "VER" Then
            Dim idEstudio As Integer
            idEstudio = CType(e.CommandArgument, Integer)
            ' The process type is added to the drill-down URL only when this page was opened with
            ' one. The company ID is not passed in either URL.
            If lblIdTipoProceso.Text <> "" Then
                Response.Redirect("ConsolidadoRRPorCategoriaAndProcesoAndAmenaza.aspx?IdEstudio=" & idEstudio & "&IdCategoriaRiesgo=" & idCategoriaRiesgo & "&IdTipoProceso=" & idTipoProceso)
            Else
                Response.Redirect("ConsolidadoRRPorCategoriaAndProcesoAndAmenaza.aspx?IdEstudio=" & idEstudio & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-queries and re-binds the grid for the current branch, then shows the consolidated chart
    ''' and hides the total-threats chart of that branch. The query method already sets the
    ''' consolidated viewer visible.
    ''' </summary>
    Protected Sub lnkRR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRR.Click

        If lblIdTipoProceso.Text <> "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo, idTipoProceso)
            rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso.Visible = True
            rvReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso.Visible = False
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo)
            rvReporteGraficaConsolidadoGralRRCategoriaProceso.Visible = True
            rvReporteGraficaTotalAmenazasGralRRCategoriaProceso.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of lnkRR_Click: it reloads the same data but hides the consolidated chart and shows
    ''' the total-threats chart, so only one chart of the active branch is visible.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkTotalAmenazas.Click
        If lblIdTipoProceso.Text <> "" Then
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo, idTipoProceso)
            rvReporteGraficaConsolidadoTipoProcesoRRCategoriaProceso.Visible = False
            rvReporteGraficaTotalAmenazasTipoProcesoRRCategoriaProceso.Visible = True
        Else
            ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(idEmpresa, idCategoriaRiesgo)
            rvReporteGraficaConsolidadoGralRRCategoriaProceso.Visible = False
            rvReporteGraficaTotalAmenazasGralRRCategoriaProceso.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Both branches open the same report page, and the URLs differ only in the optional
    ''' IdTipoProceso parameter.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click

        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoriaProceso.aspx?IdEmpresa=" & idEmpresa & "&IdCategoriaRiesgo=" & idCategoriaRiesgo & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualCategoriaProceso.aspx?IdEmpresa=" & idEmpresa & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
        End If

    End Sub

    ''' <summary>
    ''' Returns to the category-level page with the company ID, and with the process type only when
    ''' one is in use, so that page reopens in the same mode.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorCategoria.aspx?IdEmpresa=" & idEmpresa)
        End If

    End Sub

End Class
