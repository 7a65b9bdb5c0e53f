' Builds a Telerik report of the historical BCP monitoring risk exposure for one organizational
' area. Setting IdEmpresa or IdArea also writes that value into the report parameter of the same
' name. The shared functions give header text from the localized resources, or look up company,
' area and license names. Two NeedDataSource handlers each query the monitoring service with the
' IdArea property: one draws a bar per record in Chart1, the other binds the same records as the
' report's rows. IdArea therefore has to be set before the report is processed.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReporteHistMonitBcpExpoRiesgoPorArea
    Private _idEmpresa As Integer
    Private _idArea As Integer
    Property IdEmpresa As Integer
        Set(value As Integer)
            ' The report parameter is written before the field, so once the setter finishes the
            ' parameter and the property hold the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from the first row;
    ''' if no row comes back, Item(0) throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim proxy As IConfiguracionEmpresa = _
                                          LocalizadorServicios.ObtenerServicio( _
                                              LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = proxy.CargarEmpresa(IdEmpresa) 'Para cargar el nombre de la empresa
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina

    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    'ESTAS FUNCIONES PARA RECIBIR EL NOMBRE DEL IdArea Y UTILIZARLO EN EL ENCABEZADO, PARA LA CUAL ESTA COMO PARAMETRO LA PRIMERA FUNCION Y LA SEGUNDA ES LA FUNCION PARA MOSTRAR EL TITULO DEL ENCABEZADO
    Property IdArea As Integer
        Set(value As Integer)
            ' Same pattern as IdEmpresa: the "IdArea" report parameter is updated first, then the
            ' field that both data handlers read.
            InicializarArea(value)
            _idArea = value
        End Set
        Get
            Return _idArea
        End Get
    End Property
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub
    ''' <summary>
    ''' Returns the name from the first row of the loaded area; an id with no matching row makes
    ''' Item(0) throw.
    ''' </summary>
    Public Shared Function NombreArea(ByVal IdArea As Integer) As String
        Dim dsArea As DsAreaOrganizacional
        Dim proxy As IConfiguracionEmpresa = _
                                          LocalizadorServicios.ObtenerServicio( _
                                              LocalizadorServicios.ConfiguracionEmpresa)
        dsArea = proxy.CargarAreaOrganizacional(IdArea) 'Para cargar el nombre del area
        Return dsArea.TblAreaOrganizacional.Item(0).nombreArea

    End Function
    Public Shared Function ReporteHistoricoMonitoreoBcpPorAreaExpoRiesgo() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorAreaExpoRiesgo
    End Function
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function
    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        ' The weekday and month names come out in the current culture, written in full.
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function
    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = True
        Dim series As New Telerik.Reporting.Charting.ChartSeries
        Dim coloresFin() As Color
        Dim coloresIni() As Color
        ' Clearing the series and the X-axis items first keeps a repeated data request from
        ' stacking bars and labels on top of earlier ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        series.Name = My.Resources.Idioma.ExpoRiesgo
        series.Type = Charting.ChartSeriesType.Bar
        series.Appearance.FillStyle.MainColor = Color.YellowGreen
        series.Appearance.FillStyle.SecondColor = Color.Green
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo
        Dim proxy As IMonitoreoBcp = _
                   LocalizadorServicios.ObtenerServicio( _
                       LocalizadorServicios.MonitoreoBcp)
        dsHistoricoMonitoreo = proxy.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(Me.IdArea)


        ' Each row adds one bar value and one X-axis label in the same order, so label i always
        ' sits under bar i.
        For Each tblHistoricoMonitoreo As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            series.AddItem(Convert.ToDouble(tblHistoricoMonitoreo.valorExpoRiesgo))
            Chart1.PlotArea.XAxis.AddItem(tblHistoricoMonitoreo.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next
        Dim contador As Integer
        contador = 0
        coloresIni = New Color() {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        coloresFin = New Color() {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        ' contador walks indices 0 to 8 over the nine color pairs and goes back to 0 after that:
        ' bars 1 to 9 use pairs 0 to 8, and bar 10 reuses pair 0.
        For Each punto As Charting.ChartSeriesItem In series.Items
            If contador > 8 Then
                contador = 0
            End If
            punto.Appearance.FillStyle.MainColor = coloresIni(contador)
            punto.Appearance.FillStyle.SecondColor = coloresFin(contador)
            contador = contador + 1
        Next
        ' With AutoScale off, the axis shows the date labels added above instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.Series.Add(series)
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.Visible
    End Sub
    Private Sub ReporteHistMonitBcpExpoRiesgoPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo

        Dim proxy As IMonitoreoBcp = _
                    LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.MonitoreoBcp)
        dsHistoricoMonitoreo = proxy.ConsultarHistoricoMonitoreosExpoRiesgoPorArea(Me.IdArea)
        ' The sender is the processing instance of the report, so the data is bound to this run of
        ' the report rather than to the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim data = New DataTable("Table")
        ' Merge copies the service rows into a new table named "Table", which is the name the
        ' DataMember on the next line refers to.
        data.Merge(dsHistoricoMonitoreo.TblHistoricoMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = data

    End Sub
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = _
                                LocalizadorServicios.ObtenerServicio( _
                                    LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds As DataSet
        ' The license data comes straight from the company data-access object, not from the
        ' configuration service.
        ds = dao.LicenciaAdquirida(IdEmpresa)

        ' Reads the company name from the first row of the first table, so an empty result throws
        ' here.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
