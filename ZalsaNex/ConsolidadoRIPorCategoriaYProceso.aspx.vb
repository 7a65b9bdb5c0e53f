Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes

Partial Public Class ConsolidadoRIPorCategoriaYProceso
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The four fields live only for one request; Page_Load refills them on every request from the
    ''' hidden labels lblIdEmpresa, lblIdTipoProceso and lblIdCategoria, which keep their text
    ''' across postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    ''' <summary>
    ''' 1 selects the general consolidated view and 2 the view filtered by process type; the query,
    ''' the return link and the drill-down link all branch on it.
    ''' </summary>
    Private vistaRiesgo As Integer
    Private idCategoriaRiesgo As Integer

    ''' <summary>
    ''' The first request reads the query string and loads the data, then stores the ids in labels,
    ''' and every request (first load included) rebuilds the fields and the visible breadcrumb from
    ''' those labels.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
            End If

            ' IdTipoProceso must be read before the category block, because the consolidated query
            ' chooses its service call from vistaRiesgo.
            If (Not IsNothing(Request("IdTipoProceso"))) Then
                idTipoProceso = Request("IdTipoProceso")
                vistaRiesgo = 2
                CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If


            If (Not IsNothing(Request("IdCategoria"))) Then
                idCategoriaRiesgo = Request("IdCategoria")
                ' This call also replaces idEmpresa with the company of the category, so the label
                ' written below holds that value rather than the IdEmpresa parameter.
                CargarNombreCategoriaRiesgo(idCategoriaRiesgo)
                ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)

            End If
            lblIdEmpresa.Text = idEmpresa
            ' Without IdTipoProceso this stores "0", the Integer default, which the postback
            ' branch below reads as the general view.
            lblIdTipoProceso.Text = idTipoProceso
            lblIdCategoria.Text = idCategoriaRiesgo
        End If
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If (lblIdCategoria.Text <> "") Then
            idCategoriaRiesgo = lblIdCategoria.Text
        End If

        ' Example: a first load with IdCategoria=5 and no IdTipoProceso leaves lblIdTipoProceso at
        ' "0", so vistaRiesgo becomes 1 and the general breadcrumb labels are shown.
        If (lblIdTipoProceso.Text <> "") Then
            idTipoProceso = lblIdTipoProceso.Text
            If (lblIdTipoProceso.Text <> "0") Then
                vistaRiesgo = 2
                lblPasoTipoProceso.Visible = True
                lblRutaTipoProceso.Visible = True
            Else
                vistaRiesgo = 1
                lblPasoGeneral.Visible = True
                lblRutaGeneral.Visible = True
            End If
        Else
            vistaRiesgo = 1
            lblPasoGeneral.Visible = True
            lblRutaGeneral.Visible = True
        End If
    End Sub

    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tipoMacroproceso As DsTipoMacroproceso = configuracionEmpresa.CargarTipoMacroproceso(idTipoProceso)
        ' Reads row 0 of the table, so a process type id with no rows would fail here.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & tipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    Private Sub CargarNombreCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer)
        Dim categoriaRiesgo As DsCategoriaRiesgo
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        categoriaRiesgo = configuracionElementoSGR.CargarCategoria(idCategoriaRiesgo)

        ' The label shows the localized caption followed by the category id and its description,
        ' all taken from the first returned row.
        lblCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & categoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo & " " & categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria

        lblNombreEmpresa.Text = categoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria
        idEmpresa = categoriaRiesgo.TblCategoriaRiesgo(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
    End Sub

    ''' <summary>
    ''' The grid and both chart reports depend on the current idTipoProceso and vistaRiesgo, so
    ''' those must be set before this is called.
    ''' </summary>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(ByVal idCategoriaRiesgo As Integer)
        Dim servicioConsolidado As IConsolidadoRiesgoInherente
        servicioConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsConsolidadoRiesgoInherente As DsEstudio
        If (vistaRiesgo = 1) Then
            dsConsolidadoRiesgoInherente = servicioConsolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)
        Else
            dsConsolidadoRiesgoInherente = servicioConsolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo, idTipoProceso)
        End If

        ' The returned DsEstudio is bound directly to the grid.
        gvRIProceso.DataSource = dsConsolidadoRiesgoInherente
        gvRIProceso.DataBind()
        Dim rProceso As ReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos
        ' Both chart viewers get the same category and process type ids so that the two charts
        ' match the grid.
        rProceso = rvReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos.Report
        rProceso.IdCategoriaRiesgo = idCategoriaRiesgo
        rProceso.IdTipoProceso = idTipoProceso
        Dim rReportePorAmenaza As ReporteGraficaGeneralRITotalAmenazasPorCategoriasYProcesos
        rReportePorAmenaza = rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorCategoriasYProcesos.Report
        rReportePorAmenaza.IdCategoriaRiesgo = idCategoriaRiesgo
        rReportePorAmenaza.IdTipoProceso = idTipoProceso
    End Sub

    Protected Sub gvRIProceso_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRIProceso.RowCommand
        Try
            ' The row's CommandArgument carries the study id, and it is converted to Integer here.
            If e.CommandName = "VER" Then
                Dim idEstudio As Integer = e.CommandArgument
                ' The drill-down page gets IdTipoProceso only in the filtered view, and
                ' claseRiesgo is always 1.
                If vistaRiesgo = 1 Then
                    Response.Redirect("ConsolidadoRIPorCategoriaYProcesoYAmenaza.aspx?IdEstudio=" + idEstudio.ToString() + "&IdCategoria=" + idCategoriaRiesgo.ToString() + "&claseRiesgo=" + CStr(1))
                Else
                    Response.Redirect("ConsolidadoRIPorCategoriaYProcesoYAmenaza.aspx?IdEstudio=" + idEstudio.ToString() + "&IdCategoria=" + idCategoriaRiesgo.ToString() + "&IdTipoProceso=" + idTipoProceso.ToString() + "&claseRiesgo=" + CStr(1))
                End If
            End If
        Catch ex As ExceptionLogicaNegocio
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the category list for the same company and passes IdTipoProceso only when the
        ' filtered view is active.
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoRIPorCategoria.aspx?IdEmpresa=" + idEmpresa.ToString + "&claseRiesgo=" + CStr(1))
        Else
            Response.Redirect("ConsolidadoRIPorCategoria.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdTipoProceso=" + idTipoProceso.ToString + "&claseRiesgo=" + CStr(1))
        End If

    End Sub
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Unlike the other links, this one always sends IdTipoProceso, which is 0 in the general
        ' view.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteCategoriasYProcesos.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdCategoria=" + idCategoriaRiesgo.ToString() + "&IdTipoProceso=" + idTipoProceso.ToString())
    End Sub
    ''' <summary>
    ''' The grid and report parameters are loaded again on this postback before the viewer is
    ''' switched, so the chart being shown uses the current ids.
    ''' </summary>
    Protected Sub lnkRI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkRI.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)
        rvReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos.Visible = True
        rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorCategoriasYProcesos.Visible = False

    End Sub
    ''' <summary>
    ''' Same as lnkRI_Click, but it shows the total threats chart and hides the first one.
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkTotalAmenazas.Click
        ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(idCategoriaRiesgo)
        rvReporteGraficaConsolidadoGeneralRIPorCategoriasYProcesos.Visible = False
        rvReporteGraficaConsolidadoGeneralRITotalAmenazasPorCategoriasYProcesos.Visible = True

    End Sub
End Class
