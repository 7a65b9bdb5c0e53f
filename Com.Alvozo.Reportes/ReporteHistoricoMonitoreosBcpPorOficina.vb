' Builds a Telerik report of one office's monitoring history, with a two-series bar chart and a
' detail data source. Setting IdEmpresa or IdOficina copies the value into the matching report
' parameter and then stores it in a field. Both NeedDataSource handlers query
' ConsultarHistoricoMonitoreosPorOficina with the stored IdOficina, so it must be set before the
' report is processed. The shared functions return localized captions or look up company, office
' and license names through the service locator, so that report expressions can call them.
Imports Telerik.Reporting
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Partial Public Class ReporteHistoricoMonitoreosBcpPorOficina
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report parameter is written before the field is stored, so the parameter and the
            ' property end up holding the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter is found by its name, so the report's parameter collection must contain
        ' one named IdEmpresa.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company dataset and returns nombreEmpresa from its first row; if the table has no
    ''' rows, the Item(0) lookup fails instead of returning an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String 'Recibe Id de empresa
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa) 'Locazizador de servicios            
        Dim oDsEmpresa As DsEmpresa 'DataSet que almacena los datos de la empresa
        oDsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)

        Return oDsEmpresa.tblEmpresa.Item(0).nombreEmpresa 'Retorna el nombre de la empresa actual
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Private _idOficina As Integer
    Public Property IdOficina() As Integer
        Get
            Return _idOficina
        End Get
        Set(value As Integer)
            ' As with IdEmpresa, the value is copied into the IdOficina report parameter before
            ' the field is stored.
            InicializarOficina(value)
            _idOficina = value
        End Set
    End Property
    Public Shared Function Oficina() As String
        Return My.Resources.Idioma.Oficina
    End Function
    Protected Sub InicializarOficina(ByVal IdOficina As Integer)
        ReportParameters("IdOficina").Value = IdOficina
    End Sub

    ''' <summary>
    ''' Reads only the first row of the office-and-area dataset, so an office id that matches no row
    ''' fails at Item(0).
    ''' </summary>
    Public Shared Function NombreOficina(ByVal IdOficina As Integer) As String
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa) 'Locazizador de servicios            
        Dim oDsOficina As DsOficina 'DataSet que almacena los datos de la oficina
        oDsOficina = ServicioEmpresa.ConsultarDatosOficinaAndArea(IdOficina)

        Return oDsOficina.TblOficina.Item(0).nombreOficina 'Retorna el nombre de la oficina
    End Function
    Public Shared Function ReporteHistoricoMonitoreoBcpPorOficina() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorOficina
    End Function
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function
    ''' <summary>
    ''' Gives the full weekday and month names in the current thread's culture, with no time part.
    ''' </summary>
    Public Shared Function Fecha(ByVal fechaMonitoreo As DateTime) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function
    
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    Public Sub New()
        Me.InitializeComponent()
    End Sub   

    ''' <summary>
    ''' Rebuilds the chart from scratch on each data request; clearing the series and x-axis items
    ''' first keeps repeated rendering from stacking duplicate bars and labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Me.Chart1.Legend.Visible = False

        Dim serieMonitoreo As New ChartSeries()
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serieMonitoreo.Name = My.Resources.Idioma.Monitoreos
        serieMonitoreo.Type = ChartSeriesType.Bar

        serieMonitoreo.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        serieMonitoreo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieMonitoreo.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim OServicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dt As DsHistoricoMonitoreo = OServicioMonitoreo.ConsultarHistoricoMonitoreosPorOficina(Me.IdOficina)

        ' Adds one bar and one x-axis date label per history row, so the row order returned by the
        ' service sets the left-to-right order on the axis.
        For Each obj As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dt.TblHistoricoMonitoreo

            ' The same field gives the bar height and its label text, so a value of 75.5 draws a
            ' bar of height 75.5 labelled "75.5" (separator per current culture).
            serieMonitoreo.AddItem(Convert.ToDouble(obj.proteccionExistenteMonitoreo), CStr(obj.proteccionExistenteMonitoreo))
            Me.Chart1.PlotArea.XAxis.AddItem(obj.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        Dim serieRR As New ChartSeries()
        serieRR.Name = My.Resources.Idioma.RiesgoResidual
        serieRR.Type = ChartSeriesType.Bar
        serieRR.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        serieRR.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
        serieRR.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' A second pass over the same table gives residual-risk bars whose item positions match
        ' the monitoring bars and the date labels by row index.
        For Each obj As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dt.TblHistoricoMonitoreo
            serieRR.AddItem(Convert.ToDouble(obj.riesgoResidualMonitoreo), CStr(obj.riesgoResidualMonitoreo))
        Next
        ' Turning off auto scaling makes the axis show the date labels added above instead of a
        ' generated numeric scale.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.Series.Add(serieMonitoreo)
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.Series.Add(serieRR)

    End Sub

    ''' <summary>
    ''' Runs a separate history query for the report body, independent of the chart's query.
    ''' </summary>
    Private Sub ReporteHistoricoMonitoreosBcpPorOficina_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim OServicioMonitoreo As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim dt As DsHistoricoMonitoreo = OServicioMonitoreo.ConsultarHistoricoMonitoreosPorOficina(Me.IdOficina)

        ' The sender is the processing instance of the report, so the data source set here applies
        ' only to this rendering.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim resultDataTable As New System.Data.DataTable("Table")
        ' Merge copies the history table's schema and rows into a new table named "Table", which
        ' is the name that DataMember points at below.
        resultDataTable.Merge(dt.TblHistoricoMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = resultDataTable

    End Sub
    ''' <summary>
    ''' Reads the license dataset directly through DaoEmpresa and builds the footer text from it.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim dsLicencia As System.Data.DataSet
        dsLicencia = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed prefix, the localized license word and nombreEmpresa from the first row of
        ' the first table; an empty result fails at Rows(0).
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function
End Class
