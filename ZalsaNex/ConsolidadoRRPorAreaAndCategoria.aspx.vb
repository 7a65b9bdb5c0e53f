' Shows a residual-risk consolidation for one company and one organizational area, broken down by
' risk category, either in general or restricted to one process type. On the first request it
' reads the company, process-type and area ids from the request, shows their names and writes the
' ids into labels. It then fills the grid and hands the same parameters to two Telerik chart
' reports. On every request the ids are copied back from those labels into the fields. The click
' and row handlers use those fields, and whether lblIdTipoProceso is empty, to choose the
' process-type or general variant and to build the ids into the query strings of the pages they
' redirect to.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.Reportes

Partial Public Class ConsolidadoRRPorAreaAndCategoria
    Inherits BasePage

#Region "Propiedades"
    ''' <summary>
    ''' These fields do not survive between requests; they start at 0 and are filled by Page_Load,
    ''' which runs before the control event handlers that read them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    Dim idArea As Integer
#End Region

#Region "Metodos"

#Region "Page"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            ' CInt throws when a request value is not numeric, so a malformed id fails the
            ' request; a missing key leaves its field at 0 and skips its label and name lookup.
            If Not IsNothing(Request("IdEmpresa")) Then
                'Obtengo el id de la empresa enviado desde la pagina inicial.
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = CInt(Request("IdTipoProceso"))
                lblIdTipoProceso.Text = CStr(idTipoProceso)
                ConsultarNombreTipoProceso(idTipoProceso)
            End If

            If Not IsNothing(Request("IdArea")) Then
                idArea = CInt(Request("IdArea"))
                lblIdArea.Text = CStr(idArea)
                CargarNombreArea(idArea)
            End If
            ' The variant depends on the label text, not on the id, so IdTipoProceso=0 still
            ' selects the process-type query, while a missing IdTipoProceso selects the general
            ' one.
            If lblIdTipoProceso.Text <> "" Then
                'Cargo el grid del consolidado de riesgo residual
                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(idEmpresa, idArea, idTipoProceso)
                lblRutaTP.Visible = True
                lblPasoTP.Visible = True
            Else
                'Cargo el consolidado de riesgo residual general
                ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idArea)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True
            End If

        End If

        ' The labels carry the ids across postbacks; without reloading the fields here, the
        ' handlers below would query and redirect with ids of 0.
        If lblIdEmpresa.Text <> "" Then idEmpresa = CInt(lblIdEmpresa.Text)
        If lblIdTipoProceso.Text <> "" Then idTipoProceso = CInt(lblIdTipoProceso.Text)
        If lblIdArea.Text <> "" Then idArea = CInt(lblIdArea.Text)

    End Sub

#End Region

#Region "Metodos Auxiliares"
    ''' <summary>
    ''' Shows the name from the first row of the company dataset; an id with no matching row makes
    ''' tblEmpresa(0) throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim confgEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsConfgEmpresa As DsEmpresa = confgEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsConfgEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' The process-type id is looked up as a macroprocess type. The label becomes the localized
    ''' "lblTipoProceso" resource, two spaces, then id and name joined by "-", so for id 3 it ends
    ''' in ":  3-" followed by the type name.
    ''' </summary>
    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim confgEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim idTipoMacroproceso As Integer = idTipoProceso
        Dim dsConfgTMacro As DsTipoMacroproceso = confgEmpresa.CargarTipoMacroproceso(idTipoMacroproceso)
        lblNombreTipoProceso.Text = Me.GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " & dsConfgTMacro.TblTipoMacroproceso(0).IDTIPOMACRO & "-" & dsConfgTMacro.TblTipoMacroproceso(0).NOMBRETIPO
    End Sub

    ''' <summary>
    ''' Same pattern as the process-type label: the localized "lblArea" text, then the first row's
    ''' area id and name joined by "-"; an unknown id makes row 0 throw.
    ''' </summary>
    Private Sub CargarNombreArea(ByVal idArea As Integer)
        Dim dsConfgArea As DsAreaOrganizacional
        Dim confgEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dsConfgArea = confgEmpresa.CargarAreaOrganizacional(idArea)
        lblArea.Text = Me.GetGlobalResourceObject("Idioma", "lblArea") & ":  " & dsConfgArea.TblAreaOrganizacional(0).idArea & "-" & dsConfgArea.TblAreaOrganizacional(0).nombreArea
    End Sub

    ''' <summary>
    ''' Binds the grid straight to the dataset the service returns for company and area, then passes
    ''' the same two ids to both general charts as properties. Only the consolidated chart is made
    ''' visible here; the totals chart's visibility is left to the caller.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idArea As Integer)
        Dim consolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsConsulta As DsRiesgoAmenazaEstudio = consolidado.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idArea)

        Me.gvRRGeneralProcesoCategoria.DataSource = dsConsulta
        Me.gvRRGeneralProcesoCategoria.DataBind()

        Dim reporteGraf As ReporteGraficaConsolidadoGralRRAreaCategoria = CType(rvReporteGraficaConsolidadoGralRRAreaCategoria.Report, ReporteGraficaConsolidadoGralRRAreaCategoria)
        reporteGraf.IdEmpresa = idEmpresa
        reporteGraf.IdArea = idArea
        rvReporteGraficaConsolidadoGralRRAreaCategoria.Visible = True

        Dim reportTotalAmenazasGraf As ReporteGraficaTotalAmenazasGralRRAreaCategoria = CType(rvReporteGraficaTotalAmenazasGralRRAreaCategoria.Report, ReporteGraficaTotalAmenazasGralRRAreaCategoria)
        reportTotalAmenazasGraf.IdArea = idArea
        reportTotalAmenazasGraf.IdEmpresa = idEmpresa
    End Sub

    ''' <summary>
    ''' Unlike the general variant, the parameters travel as a one-row DsRiesgoAmenazaEstudio. The
    ''' same object goes to the service query and to both process-type charts as DatosConsulta, so
    ''' all three see identical filters.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idTipoProceso As Integer)
        Dim consolidado As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsParametroConsulta As DsRiesgoAmenazaEstudio = New DsRiesgoAmenazaEstudio
        ' The empty row must be added first so that Item(0) exists for the three assignments
        ' below.
        dsParametroConsulta.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsParametroConsulta.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)

        dsParametroConsulta.TblRiesgoAmenazaEstudio.Item(0).idEmpresa = idEmpresa
        dsParametroConsulta.TblRiesgoAmenazaEstudio.Item(0).idArea = idArea
        dsParametroConsulta.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso = idTipoProceso

        Dim dsConsulta As DsRiesgoAmenazaEstudio = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(dsParametroConsulta)

        Me.gvRRGeneralProcesoCategoria.DataSource = dsConsulta
        Me.gvRRGeneralProcesoCategoria.DataBind()

        ' Only the consolidated chart is shown here; the totals chart's visibility is set by the
        ' click handlers.
        Dim reporteGraf As ReporteGraficaConsolidadoTipoProcesoRRAreaCategoria = CType(rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoria.Report, ReporteGraficaConsolidadoTipoProcesoRRAreaCategoria)
        reporteGraf.DatosConsulta = dsParametroConsulta
        rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoria.Visible = True

        Dim reportTotalAmenazasGraf As ReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria = CType(rvReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria.Report, ReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria)
        reportTotalAmenazasGraf.DatosConsulta = dsParametroConsulta

    End Sub

#End Region

#Region "Controles"

    ''' <summary>
    ''' Only the "VER" command acts; its argument is the category id of the clicked row. The
    ''' drill-down page receives the process type only when one is set, so it stays in the same
    ''' variant.
    ''' </summary>
    Protected Sub gvRRGeneralProcesoCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRRGeneralProcesoCategoria.RowCommand
        If e.CommandName = "VER" Then
            Dim idCategoriaRiesgo As Integer = CInt(e.CommandArgument)
            If lblIdTipoProceso.Text <> "" Then
                Response.Redirect("ConsolidadoRRPorAreaAndCategoriaAndAmenaza.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdArea=" + CStr(idArea) + "&IdCategoriaRiesgo=" + CStr(idCategoriaRiesgo) + "&IdTipoProceso=" + CStr(idTipoProceso))
            Else
                Response.Redirect("ConsolidadoRRPorAreaAndCategoriaAndAmenaza.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdArea=" + CStr(idArea) + "&IdCategoriaRiesgo=" + CStr(idCategoriaRiesgo))
            End If
        End If
    End Sub


    ''' <summary>
    ''' The grid is queried and bound again, then the consolidated chart is shown and the totals
    ''' chart hidden, in whichever variant the label selects.
    ''' </summary>
    Protected Sub lnkRR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRR.Click
        If lblIdTipoProceso.Text <> "" Then
            'Cargo el grid del consolidado de riesgo residual
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(idEmpresa, idArea, idTipoProceso)
            Me.rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoria.Visible = True
            Me.rvReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria.Visible = False
        Else
            'Cargo el consolidado de riesgo residual general
            ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idArea)
            Me.rvReporteGraficaConsolidadoGralRRAreaCategoria.Visible = True
            Me.rvReporteGraficaTotalAmenazasGralRRAreaCategoria.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of lnkRR_Click: the grid is refreshed the same way, but the totals chart is shown and
    ''' the consolidated chart hidden.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkTotalAmenazas.Click
        If lblIdTipoProceso.Text <> "" Then
            'Cargo el grid del consolidado de riesgo residual
            ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(idEmpresa, idArea, idTipoProceso)
            Me.rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoria.Visible = False
            Me.rvReporteGraficaTotalAmenazasTipoProcesoRRAreaCategoria.Visible = True
        Else
            'Cargo el consolidado de riesgo residual general
            ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(idEmpresa, idArea)
            Me.rvReporteGraficaConsolidadoGralRRAreaCategoria.Visible = False
            Me.rvReporteGraficaTotalAmenazasGralRRAreaCategoria.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Returns to the area-level page with the company id. IdTipoProceso is added only when one was
    ''' given, so that page opens in the same variant.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorArea.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdTipoProceso=" + CStr(idTipoProceso))
        Else
            Response.Redirect("ConsolidadoRRPorArea.aspx?IdEmpresa=" + CStr(idEmpresa))
        End If
    End Sub

    ''' <summary>
    ''' Both branches open the same report page; the only difference is whether IdTipoProceso is
    ''' appended to the query string.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualAreaCategoria.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdArea=" + CStr(idArea) + "&IdTipoProceso=" + CStr(idTipoProceso))
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualAreaCategoria.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdArea=" + CStr(idArea))
        End If
    End Sub

#End Region

#End Region

End Class
