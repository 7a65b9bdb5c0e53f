'''<summary>
'''Reporte Historico Monitoreos BCP Por Areas
'''</summary>
Partial Public Class ReporteHistoricoMonitoreosBcpPorAreas : Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Runs the base report constructor before InitializeComponent so the designer layout is
    ''' applied to an already constructed report.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the chart every time it asks for data. It queries the monitoring history for the
    ''' current IdArea, so IdArea must be set before rendering. Each history row yields one X-axis
    ''' date label and one bar in each of the two series, paired by position. For example, three
    ''' rows give three labels with two bars above each.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = True

        Dim serieRiesgoTratado As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and axis items first keeps a repeated data request from stacking
        ' duplicate bars and labels onto the previous ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'Añadir PE
        serieRiesgoTratado.Name = My.Resources.Idioma.ProteccionExistente
        serieRiesgoTratado.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRiesgoTratado.Appearance.FillStyle.MainColor = Drawing.Color.YellowGreen
        serieRiesgoTratado.Appearance.FillStyle.SecondColor = Drawing.Color.Green
        serieRiesgoTratado.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        Dim cBcp As LogicaNegocio.BCP.IMonitoreoBcp
        Dim dsHm As LogicaNegocio.DsHistoricoMonitoreo
        cBcp = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                     LogicaNegocio.LocalizadorServicios.MonitoreoBcp),  _
                     LogicaNegocio.BCP.IMonitoreoBcp)
        ' This query runs separately from the one in the report-level NeedDataSource, so the chart
        ' and the report body each fetch their own copy of the history.
        dsHm = cBcp.ConsultarHistoricoMonitoreosPorArea(IdArea)
        For Each rHm As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHm.TblHistoricoMonitoreo
            ' The numeric value sets the bar height, and the same value converted to text becomes
            ' the bar's label.
            serieRiesgoTratado.AddItem(Convert.ToDouble(rHm.proteccionExistenteMonitoreo), CStr(rHm.proteccionExistenteMonitoreo))
            ' The axis label uses day/month/year with two-digit day and month and a four-digit
            ' year, regardless of culture.
            Chart1.PlotArea.XAxis.AddItem(rHm.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        'Añadir RR
        Dim serieRiesgoResidual As New Telerik.Reporting.Charting.ChartSeries()

        serieRiesgoResidual.Name = My.Resources.Idioma.RiesgoResidual
        serieRiesgoResidual.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRiesgoResidual.Appearance.FillStyle.MainColor = Drawing.Color.Red
        serieRiesgoResidual.Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
        serieRiesgoResidual.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        ' Iterates the same rows in the same order as the first loop, so each residual bar lines
        ' up with the date label added there; no labels are added here.
        For Each rHm As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHm.TblHistoricoMonitoreo
            serieRiesgoResidual.AddItem(Convert.ToDouble(rHm.riesgoResidualMonitoreo), CStr(rHm.riesgoResidualMonitoreo))
        Next

        ' With auto-scaling off, the axis shows the date items added above instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        ' Series are added in this order, so the existing-protection bars come before the
        ' residual-risk bars within each date group.
        Chart1.Series.Add(serieRiesgoTratado)
        Chart1.PlotArea.XAxis.Visible = CType(1, Telerik.Reporting.Charting.Styles.ChartAxisVisibility)
        Chart1.Series.Add(serieRiesgoResidual)

    End Sub

    ''' <summary>
    ''' The setter first copies the value into the report parameter of the same name, so report
    ''' expressions can read it, and then stores it in the field.
    ''' </summary>
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Shared so report expressions can call it. It loads the company and returns the name from the
    ''' first row, so it expects at least one row for the given id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim cEmp As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim dsEmp As LogicaNegocio.DsEmpresa
        cEmp = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        dsEmp = cEmp.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Follows the same pattern as IdEmpresa. The value also selects which history both
    ''' NeedDataSource handlers query.
    ''' </summary>
    Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            InicializarArea(value)
            _idArea = value
        End Set
    End Property

    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function

    Protected Sub InicializarArea(ByVal IdArea As Integer)
        ReportParameters("IdArea").Value = IdArea
    End Sub

    ''' <summary>
    ''' Returns the name from the first area row loaded for the id, so it expects that row to exist.
    ''' </summary>
    Public Shared Function NombreArea(ByVal IdArea As Integer) As String
        Dim cEmp As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim ds As LogicaNegocio.DsAreaOrganizacional
        cEmp = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        ds = cEmp.CargarAreaOrganizacional(IdArea)
        Return ds.TblAreaOrganizacional(0).nombreArea
    End Function

    Public Shared Function ReporteHistoricoMonitoreoBcpPorArea() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorArea
    End Function

    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function

    ''' <summary>
    ''' Writes the full weekday and month names, which depend on the current culture.
    ''' </summary>
    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    ''' <summary>
    ''' Supplies the report body's rows. The sender is the processing instance being rendered, and
    ''' the data is set on that instance rather than on the definition.
    ''' </summary>
    Private Sub ReporteHistoricoMonitoreosBcpPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource

        Dim cBcp As LogicaNegocio.BCP.IMonitoreoBcp
        Dim dsHm As LogicaNegocio.DsHistoricoMonitoreo
        cBcp = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                     LogicaNegocio.LocalizadorServicios.MonitoreoBcp), _
                     LogicaNegocio.BCP.IMonitoreoBcp)
        dsHm = cBcp.ConsultarHistoricoMonitoreosPorArea(IdArea)

        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim tabla As DataTable
        ' Merge copies the typed table's columns and rows into a plain table named "Table", and
        ' DataMember is set to that same name.
        tabla = New DataTable("Table")
        tabla.Merge(dsHm.TblHistoricoMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla

    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim cEm As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim daoE As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As System.Data.DataSet

        cEm = CType(LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        daoE = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        ds = daoE.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed prefix, the localized license word, a space and the nombreEmpresa value
        ' from the first row of the first table returned by LicenciaAdquirida.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " + CType("" & _
                    ds.Tables(0).Rows(0).Item("nombreEmpresa"), String)
    End Function
End Class
