Imports Com.Alvozo.LogicaNegocio

Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Configuration
Imports Telerik.ReportViewer
Imports Com.Alvozo.Reportes

Partial Public Class ConsolidadoRIPorAreaYCategoria
    Inherits System.Web.UI.Page
    'Id de la empresa
    Dim idEmpresa As Integer
    'Id del tipo de proceso
    Dim idTipoProceso As Integer
    'Id de la vista de riesgo
    Dim vistaRiesgo As Integer
    'Id del área a consultar
    Dim idArea As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            'It is reserved variable for the IdProcessType,therefore it is taken from the query string
            'En la variable IdTipoProceso se guarda el id del tipo de proceso
            If IsNothing(Request("IdTipoProceso")) = False Then
                ' The query string text is converted implicitly, and a non-numeric value throws.
                idTipoProceso = Request("IdTipoProceso")
                'Valid the one view risk with process type
                vistaRiesgo = 2

                CargarNombreTipoProceso(idTipoProceso)
            Else
                'Valid the route view risk general
                vistaRiesgo = 1
            End If

            'It is reserved variable for the IdEnterprise,therefore it is taken from the query string
            'En la variable IdEmpresa se guarda el id de la empresa
            If IsNothing(Request("IdEmpresa")) = False Then
                idEmpresa = Request("IdEmpresa")
            End If

            'It is reserved variable for the IdArea,therefore it is taken from the query string
            'En la variable IdArea se guarda el id del área
            If IsNothing(Request("IdArea")) = False Then
                idArea = Request("IdArea")
                ' This runs after IdEmpresa is read from the query string and replaces idEmpresa
                ' with the area's own company, which the query below then uses.
                CargarNombreArea(idArea)

                'Query the inherent risks for process
                ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea)

            End If

            ' Page fields are reset on every request, so these hidden labels carry the ids across
            ' postbacks, and the block below reads them back on each load.
            lblIdEmpresa.Text = idEmpresa
            lblIdTipoProceso.Text = idTipoProceso
            lblIdArea.Text = idArea
        End If

        'Validate the company ID, process type, area and table type of inherent risk
        'Valida el id empresa, tipo proceso, area y categoria de tabla de riesgo inherente
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If

        ' An empty label is treated the same as "0", the general view.
        If lblIdTipoProceso.Text <> "" Then

            'Valida el id tipo proceso
            idTipoProceso = CInt(lblIdTipoProceso.Text)

            ' A process type of "0" means the general view, and "0" is also what gets stored when
            ' IdTipoProceso was absent. vistaRiesgo is not kept across requests, so it is
            ' recomputed here every time.
            If lblIdTipoProceso.Text <> "0" Then

                'Valida si es consolidado por tipo de proceso
                vistaRiesgo = 2

                'Show the steps general/business processes
                lblPasoTipoProceso.Visible = True
                lblRutaTipoProceso.Visible = True
            Else

                'Valida si es consolidado general
                vistaRiesgo = 1

                'Show the sets risk general/inherent
                lblPasoGeneral.Visible = True
                lblRutaGeneral.Visible = True
            End If
        Else
            'Valida si es consolidado general
            vistaRiesgo = 1

            'Show the sets risk general/inherent
            lblPasoGeneral.Visible = True
            lblRutaGeneral.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Pick up the process type name according to ID, if necessary
    ''' </summary>
    Private Sub CargarNombreTipoProceso(ByVal idTipoProceso As Integer)
        'Create instance of service for company configuration
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Query process type name according to the Id
        Dim _dsTipoProceso As Com.Alvozo.LogicaNegocio.DsTipoMacroproceso = servicio.CargarTipoMacroproceso(idTipoProceso)
        ' Only row 0 is read, so a process type id with no match throws instead of leaving the
        ' label empty.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & _dsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub

    ''' <summary>
    ''' Pick up the name of the process area for his ID
    ''' </summary>
    ''' <param name="idArea">Identifier of the area that need to obtain the name</param>
    Private Sub CargarNombreArea(ByVal idArea As Integer)
        'Create instance of service for company configuration
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Query area name according to the Id
        Dim _dsArea As DsAreaOrganizacional = servicio.CargarAreaOrganizacional(idArea)
        ' Only row 0 is read here too. The label shows the area id followed by its name.
        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & ":  " & _dsArea.TblAreaOrganizacional(0).idArea & " " & _dsArea.TblAreaOrganizacional(0).nombreArea

        'Business and company name
        lblNombreEmpresa.Text = _dsArea.TblAreaOrganizacional(0).nombreEmpresa

        'Search the company and is saved in the variable enterprise identifier, and shown in a hidden field
        idEmpresa = _dsArea.TblAreaOrganizacional(0).idEmpresa
        ' This keeps the hidden label in step, so later postbacks use the area's company.
        lblIdEmpresa.Text = idEmpresa
    End Sub

    ''' <summary>
    ''' If the inherent risk reports general, show that the consolidated by category
    ''' </summary>
    ''' <param name="idArea">Identifier of the process area</param>
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(ByVal idArea As Integer)

        Dim servicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim _dsCategoria As DsCategoriaRiesgo

        ' This relies on vistaRiesgo already being set. Page_Load always runs before the click
        ' handlers that call this method.
        If vistaRiesgo = 1 Then
            'Query consolidated inherent for company and process area
            _dsCategoria = servicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea, idEmpresa)
        Else
            'Query consolidated inherent type for process business area 
            _dsCategoria = servicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(idArea, idTipoProceso, idEmpresa)

        End If

        gvRICategoria.DataSource = _dsCategoria
        gvRICategoria.DataBind()

        'Load the chart data
        'load data source to the parameter of the report
        Dim reporte As ReporteGraficaConsolidadoGeneralRIPorAreasYCategorias = rvReporteGraficaConsolidadoGeneralRIPorAreasYCategorias.Report
        ' The report parameters are assigned only here, so the link handlers call this method
        ' again before showing a chart. IdTipoProceso is 0 in the general view.
        reporte.IdArea = idArea
        reporte.IdEmpresa = idEmpresa
        reporte.IdTipoProceso = idTipoProceso


        'Load the chart data
        'load data source to the parameter of the report
        Dim reporteGraficaTotalAmenazaPorAreasYCategorias As ReporteGraficaConsolidadoGeneralTotalAmenanazasPorAreasYCategorias = rvReporteGraficaConsolidadoGeneralTotalAmenazaPorAreasYCategorias.Report
        reporteGraficaTotalAmenazaPorAreasYCategorias.IdArea = idArea
        reporteGraficaTotalAmenazaPorAreasYCategorias.IdEmpresa = idEmpresa
        reporteGraficaTotalAmenazaPorAreasYCategorias.IdTipoProceso = idTipoProceso

    End Sub

    ''' <summary>
    ''' Event to determine which command is called and do according different functions
    ''' </summary>
    Protected Sub gvRICategoria_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvRICategoria.RowCommand

        ' Only business-logic exceptions are caught, and they are dropped with no message.
        ' Response.Redirect ends the request by throwing ThreadAbortException, which passes
        ' through this catch.
        Try
            ' CommandArgument is forwarded unchanged as IdCategoria. A non-numeric value makes
            ' CInt throw an exception that the catch below does not handle.
            If e.CommandName = "VER" Then
                'Show the detail by category riesmgos

                'Gets the command argument that corresponds to the index row of GridView
                Dim index As Integer = CInt(e.CommandArgument)

                'Validate the view consolidate risk for generally or by type process
                If vistaRiesgo = 1 Then
                    'Redirect view consolidate risk by area and categorie general process
                    Response.Redirect("ConsolidadoRIPorAreaYCategoriaYAmenaza.aspx?IdCategoria=" & index & "&IdArea=" & idArea & "&vistaRiesgo=" & vistaRiesgo)
                Else
                    'Redirect view consolidate risk by area and categorie for Type process 
                    Response.Redirect("ConsolidadoRIPorAreaYCategoriaYAmenaza.aspx?IdCategoria=" & index & "&IdArea=" & idArea & "&IdTipoProceso=" & idTipoProceso)
                End If
            End If

        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
        End Try
    End Sub

    ''' <summary>
    ''' Close the page consolidated inherent risk,in this action is redirects to page consolidated inherent risk by area, according to the id
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' The general view passes vistaRiesgo back, while the process-type view passes
        ' IdTipoProceso instead. claseRiesgo is always 1.
        If vistaRiesgo = 1 Then
            'If the type of risk general
            'Redirect view consolidate risk by area
            Response.Redirect("ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa & "&vistaRiesgo=" & vistaRiesgo & "&claseRiesgo=" & 1)
        Else
            'If the type of risk for process type
            'Redirect view consolidate risk by area and process type 
            Response.Redirect("ConsolidadoRIPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If
    End Sub

    ''' <summary>
    ''' Call the page report consolidated general inherent risk
    ''' </summary>
    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click

        'llamado de la vista que contiene el reporte y funciona como puente
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias.aspx?IdEmpresa=" & idEmpresa _
                        & "&IdArea=" & idArea & "&IdTipoProceso=" & idTipoProceso)
    End Sub

    ''' <summary>
    ''' when user click in link button RI diplay reporte grafico con barras para RI
    ''' </summary>
    Protected Sub lnkRI_Click(sender As Object, e As EventArgs) Handles lnkRI.Click

        'Based on the business id consolidated by different areas of the same
        ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea)

        'cargar la grafica con las graficas con barra de RI
        rvReporteGraficaConsolidadoGeneralRIPorAreasYCategorias.Visible = True
        ' Only one chart is shown at a time, and lnkTotalAmenazas_Click does the reverse.
        rvReporteGraficaConsolidadoGeneralTotalAmenazaPorAreasYCategorias.Visible = False
    End Sub

    ''' <summary>
    ''' when user click in link button totalAmenazaRI diplay reporte grafico con barras para totalAmenz
    ''' </summary>
    Protected Sub lnkTotalAmenazas_Click(sender As Object, e As EventArgs) Handles lnkTotalAmenazas.Click
        'Based on the business id consolidated by different areas of the same
        ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(idArea)

        'cargar la grafica con las graficas con barra para totalAmenaRI
        rvReporteGraficaConsolidadoGeneralRIPorAreasYCategorias.Visible = False
        rvReporteGraficaConsolidadoGeneralTotalAmenazaPorAreasYCategorias.Visible = True
    End Sub

End Class
