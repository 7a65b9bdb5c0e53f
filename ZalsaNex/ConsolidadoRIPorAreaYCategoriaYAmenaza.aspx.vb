' Shows, for one area and one risk category, the consolidated inherent risk broken down by threat,
' either for all processes or for a single process type. On first load, query-string ids fill the
' heading labels through the configuration services, bind the threat grid and set the ids on the
' chart report. The ids are also written into labels, so that postbacks, which start with empty
' fields, can rebuild them before the buttons build their redirect URLs. vistaRiesgo picks the
' general view (1) or the process-type view (2).
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.Reportes
Imports Telerik.ReportViewer.WebForms
Public Class ConsolidadoRIPorAreaYCategoriaYAmenaza
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These fields start at zero on every request. Page_Load refills them from the query string or
    ''' from the id labels.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer
    Dim vistaRiesgo As Integer
    Dim idArea As Integer
    Dim idCategoria As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' The mere presence of IdTipoProceso selects view 2. Without it the page uses the
            ' general view.
            If Not IsNothing(Request("IdTipoProceso")) Then
                idTipoProceso = CInt(Request("IdTipoProceso"))
                vistaRiesgo = 2
                CargarNombreTipoProceso(idTipoProceso)
            Else
                vistaRiesgo = 1
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            ' CargarNombreArea overwrites idEmpresa with the area's own company, so the area's
            ' company takes precedence over the IdEmpresa query value.
            If Not IsNothing(Request("IdArea")) Then
                idArea = CInt(Request("IdArea"))
                CargarNombreArea(idArea)
            End If
            If Not IsNothing(Request("IdCategoria")) Then
                idCategoria = CInt(Request("IdCategoria"))
                CargarDatosCategoriaRiesgo(idCategoria)
                ' The grid and report are filled only when IdCategoria is given. They use idArea
                ' and idTipoProceso, so those must already be set here. A missing IdArea is passed
                ' as 0.
                ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas()


            End If
            ' These labels carry the ids across postbacks. Without them, the button handlers would
            ' redirect with zeros.
            lblIdArea.Text = idArea
            lblIdEmpresa.Text = idEmpresa
            lblIdCategoria.Text = idCategoria
            lblIdTipoProceso.Text = idTipoProceso

        End If

        ' Runs on every request, first load included, so vistaRiesgo and the path labels are
        ' always derived from the stored ids.
        If lblIdArea.Text <> "" Then
            idArea = CInt(lblIdArea.Text)
        End If
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdCategoria.Text <> "" Then
            idCategoria = CInt(lblIdCategoria.Text)
        End If
        If lblIdTipoProceso.Text <> "" Then
            idTipoProceso = CInt(lblIdTipoProceso.Text)
            ' "0" means no process type. For example, a request without IdTipoProceso stores "0",
            ' which gives vistaRiesgo 1 and shows the general path labels.
            If lblIdTipoProceso.Text <> "0" Then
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
        Dim ConfiguracionEmpresaServicios As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tblTipoProceso As DsTipoMacroproceso = ConfiguracionEmpresaServicios.CargarTipoMacroproceso(idTipoProceso)
        ' Reads row 0 without checking it exists, so an unknown id throws here.
        lblNombreTipoProceso.Text = GetGlobalResourceObject("Idioma", "lblTipoProceso") & ": " & tblTipoProceso.TblTipoMacroproceso(0).NOMBRETIPO
        lblNombreTipoProceso.Visible = True
    End Sub
    Private Sub CargarNombreArea(ByVal idArea As Integer)
        Dim ConfiguracionEmpresaServicios As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tblAreaOrganizacional As DsAreaOrganizacional = ConfiguracionEmpresaServicios.CargarAreaOrganizacional(idArea)
        ' The area heading shows the area id followed by its name.
        lblArea.Text = GetGlobalResourceObject("Idioma", "lblArea") & ":  " & tblAreaOrganizacional.TblAreaOrganizacional(0).idArea & " " & tblAreaOrganizacional.TblAreaOrganizacional(0).nombreArea
        lblNombreEmpresa.Text = tblAreaOrganizacional.TblAreaOrganizacional(0).nombreEmpresa
        ' The company comes from the area row, not from the request.
        idEmpresa = tblAreaOrganizacional.TblAreaOrganizacional(0).idEmpresa
        lblIdEmpresa.Text = idEmpresa
    End Sub
    Private Sub CargarDatosCategoriaRiesgo(ByVal idCategoria As Integer)
        Dim ConfiguracionElementoSGRServicios As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim tblCategoriaRiesgo As DsCategoriaRiesgo = ConfiguracionElementoSGRServicios.CargarCategoria(idCategoria)
        lblCategoria.Text = GetGlobalResourceObject("Idioma", "lblCategoria") & ":  " & tblCategoriaRiesgo.TblCategoriaRiesgo(0).idCategoriaRiesgo & " " & tblCategoriaRiesgo.TblCategoriaRiesgo(0).descripcionCategoria
    End Sub
    Private Sub ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas()
        Dim consolidadoRIServicios As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim tblEstudioAmenaza As DsEstudioAmenaza
        ' View 1 queries by category and area only. View 2 also filters by idTipoProceso.
        If vistaRiesgo = 1 Then
            tblEstudioAmenaza = consolidadoRIServicios.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea)
        Else
            tblEstudioAmenaza = consolidadoRIServicios.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(idCategoria, idArea, idTipoProceso)
        End If

        gvRIAmenaza.DataSource = tblEstudioAmenaza
        gvRIAmenaza.DataBind()
        ' The chart report takes its filters from the same fields used for the grid.
        Dim rep As ReporteGraficaConsolidadoGeneralRIPorAreasYCategoriasYAmenazas = rvReporteGraficaConsolidadoGeneralRIPorAreasYCategoriasYAmenazas.Report

        rep.IdArea = idArea
        rep.IdCategoria = idCategoria
        rep.IdTipoProceso = idTipoProceso
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' vistaRiesgo here comes from the label-based rebuild in Page_Load, which runs before this
        ' click handler. claseRiesgo is always sent as 1.
        If vistaRiesgo = 1 Then
            Response.Redirect("ConsolidadoRIPorAreaYCategoria.aspx?IdArea=" & idArea & "&claseRiesgo=" & 1)
        Else
            Response.Redirect("ConsolidadoRIPorAreaYCategoria.aspx?IdArea=" & idArea & "&IdTipoProceso=" & idTipoProceso & "&claseRiesgo=" & 1)
        End If

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        ' All four ids are always sent. In the general view idTipoProceso is 0.
        Response.Redirect("../Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente/ReporteConsolidadoGeneralRiesgoInherenteAreasYCategoriasYAmenazas.aspx?" & "IdEmpresa=" & idEmpresa & "&IdArea=" & idArea & "&IdCategoria=" & idCategoria & "&IdTipoProceso=" & idTipoProceso)
    End Sub
End Class
