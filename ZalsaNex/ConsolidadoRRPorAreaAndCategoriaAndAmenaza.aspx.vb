' Shows the residual-risk consolidation by threat for one company, area and risk category,
' optionally narrowed to a process type. On the first request Page_Load reads the ids from the
' query string, fills the heading labels and runs either the general query or the per-process-type
' query. Both queries fill the same grid and set the ids on the chart viewer for that query. The
' raw ids are kept in labels so that later postbacks, such as the two buttons, can restore them
' into the fields.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Public Class ConsolidadoRRPorAreaAndCategoriaAndAmenaza
    Inherits BasePage


    ''' <summary>
    ''' These fields start at zero on every request, so Page_Load refills them from the id labels
    ''' before any button handler reads them.
    ''' </summary>
    Private idEmpresa As Integer
    Private idTipoProceso As Integer
    Private idArea As Integer
    Private idCategoriaRiesgo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            'Se recupera el parametro enviado
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' CType throws on a non-numeric value. A missing parameter leaves the field at 0
                ' and skips the heading lookup.
                idEmpresa = CType(Request.Item("IdEmpresa"), Integer)
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request.Item("IdTipoProceso")) Then
                idTipoProceso = CType(Request.Item("IdTipoProceso"), Integer)
                ConsultarNombreTipoProceso(idTipoProceso)
            End If
            If Not IsNothing(Request.Item("IdArea")) Then
                idArea = CType(Request.Item("IdArea"), Integer)
                CargarNombreArea(idArea)
            End If
            If Not IsNothing(Request.Item("IdCategoriaRiesgo")) Then
                idCategoriaRiesgo = CType(Request.Item("IdCategoriaRiesgo"), Integer)
                CargarNombreCategoriaRiesgo(idCategoriaRiesgo)
            End If

            ' The raw query-string text is copied into the labels so the ids survive postbacks. An
            ' absent parameter leaves the label empty, and the rest of the page treats an empty
            ' label as no value.
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            lblIdTipoProceso.Text = Request.Item("IdTipoProceso")
            lblIdArea.Text = Request.Item("IdArea")
            lblIdCategoriaRiesgo.Text = Request.Item("IdCategoriaRiesgo")

            ' The presence of IdTipoProceso alone picks the branch. For example,
            ' ?IdEmpresa=3&IdArea=7&IdCategoriaRiesgo=2 runs the general query and shows the
            ' general breadcrumb labels.
            If lblIdTipoProceso.Text <> "" Then
                ' Ids that were not supplied are passed as 0.
                ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(idEmpresa, idArea, idCategoriaRiesgo, idTipoProceso)
                lblRutaPT.Visible = True
                lblPasoTP.Visible = True
            Else
                ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(idEmpresa, idArea, idCategoriaRiesgo)
                lblRutaGral.Visible = True
                lblPasoGral.Visible = True
            End If

        End If


        ' Runs on postbacks as well as the first load, so the button handlers see the same ids the
        ' first request used.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)
        End If
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdCategoriaRiesgo.Text <> "" Then
            idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)
        End If

    End Sub


    ''' <summary>
    ''' Takes the first row of the result, so an id with no company row makes the indexing throw.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = _
CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        'CARGA EN SCOPE LOS DATOS DE EMPRESA
        lblNombreEmpresa.Text = dtsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub ConsultarNombreTipoProceso(ByVal idTipoProceso As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dtsTipoProceso As DsTipoMacroproceso = configuracionEmpresa.CargarTipoMacroproceso(idTipoProceso)

        ' The heading reads resource text, then the id, a dash and the name. For example, type 4
        ' named Operativo gives "<resource>:  4-Operativo".
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ":  " & dtsTipoProceso.TblTipoMacroproceso(0).IDTIPOMACRO() & "-" & dtsTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO()
    End Sub


    ''' <summary>
    ''' Same pattern as the company and process-type lookups. Only row 0 is read, and an empty
    ''' result throws.
    ''' </summary>
    Private Sub CargarNombreArea(ByVal idArea As Integer)
        Dim dtsAreaOrganizacional As DsAreaOrganizacional
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        dtsAreaOrganizacional = configuracionEmpresa.CargarAreaOrganizacional(idArea)


        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & ":  " & dtsAreaOrganizacional.TblAreaOrganizacional(0).idArea() & "-" & dtsAreaOrganizacional.TblAreaOrganizacional(0).nombreArea()
    End Sub

    ''' <summary>
    ''' Uses the element-configuration service rather than the company service. The heading shows
    ''' the category id and its description.
    ''' </summary>
    Private Sub CargarNombreCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer)
        Dim dtsCategoriaRiesgo As DsCategoriaRiesgo
        Dim configuracionCategoriaRiesgo As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        dtsCategoriaRiesgo = configuracionCategoriaRiesgo.CargarCategoria(idCategoriaRiesgo)


        lblCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & dtsCategoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo() & "-" & dtsCategoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria()
    End Sub


    ''' <summary>
    ''' Fills the grid from the service's general consolidation for the three ids. It then hands the
    ''' same ids to the general chart report, so the grid and the chart cover one filter.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer)
        Dim consolidadoRRCategoria As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)
        Dim dtsRiesgoAmenaza As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio = consolidadoRRCategoria.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(idEmpresa, idArea, idCategoriaRiesgo)

        'Se llena el DatagGrid
        gvRRGralAreaCategoria.DataSource = dtsRiesgoAmenaza
        gvRRGralAreaCategoria.DataBind()

        ' The report object comes from the viewer placed on the page. Only this branch's viewer is
        ' made visible.
        Dim reporteGraf As ReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza = CType(Me.rvReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza.Report, ReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza)
        reporteGraf.IdEmpresa = idEmpresa
        reporteGraf.IdArea = idArea
        reporteGraf.IdCategoriaRiesgo = idCategoriaRiesgo

        Me.rvReporteGraficaConsolidadoGralRRAreaCategoriaAmenaza.Visible = True
    End Sub


    ''' <summary>
    ''' Unlike the general query, the filter travels as a one-row DsRiesgoAmenazaEstudio rather than
    ''' as separate arguments.
    ''' </summary>
    Protected Sub ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(ByVal idEmpresa As Integer, ByVal idArea As Integer, ByVal idCategoriaRiesgo As Integer, ByVal idTipoProceso As Integer)
        Dim consolidadoRRCategoria As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)
        Dim dtsRiesgoAmenaza As New Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
        ' The empty row has to be added before the setters below, because they index row 0.
        dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
        dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio(0).idEmpresa = idEmpresa
        dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio(0).idArea = idArea
        dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = idTipoProceso
        dtsRiesgoAmenaza.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = idCategoriaRiesgo
        ' The service returns a separate dataset, and that result is what the grid shows.
        Dim dtsRiesgoAmenazaOutput As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio = consolidadoRRCategoria.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(dtsRiesgoAmenaza)

        'Se llena el DatagGrid
        gvRRGralAreaCategoria.DataSource = dtsRiesgoAmenazaOutput
        gvRRGralAreaCategoria.DataBind()

        Dim reporteGraf As ReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza = CType(Me.rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza.Report, ReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza)
        ' The chart receives the one-row filter dataset, not the query result, so it works from
        ' the same four ids as the grid.
        reporteGraf.DatosConsulta = dtsRiesgoAmenaza
        Me.rvReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Returns to the area-and-category page and carries IdTipoProceso only when this page had one.
    ''' IdCategoriaRiesgo is not passed on.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("ConsolidadoRRPorAreaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("ConsolidadoRRPorAreaAndCategoria.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea)
        End If
    End Sub

    ''' <summary>
    ''' Both branches open the same report page. They differ only in whether IdTipoProceso is
    ''' appended, which mirrors the grid branch chosen in Page_Load.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        If lblIdTipoProceso.Text <> "" Then
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualAreaCategoriaAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&IdCategoriaRiesgo=" & idCategoriaRiesgo & "&IdTipoProceso=" & idTipoProceso)
        Else
            Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual/ReporteConsolidadoGeneralRiesgoResidualAreaCategoriaAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&IdCategoriaRiesgo=" & idCategoriaRiesgo)
        End If

    End Sub

End Class
