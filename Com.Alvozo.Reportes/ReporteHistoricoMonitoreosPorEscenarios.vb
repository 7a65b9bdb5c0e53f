' Builds a report of one study scenario's monitoring history. The IdEmpresa, IdEstudio,
' IdEstudioEscenario and TipoMonitoreo setters each copy their value into the same-named report
' parameter and into a field, so they must be set before the report is processed. The report's
' NeedDataSource then reads those fields to query the stage-seven risk service, binds the history
' rows and loads the company logo. The chart's NeedDataSource runs the same query again and draws,
' per monitoring, a colored existing-protection bar and a residual-risk bar. The shared functions
' return localized captions plus company, study and license text looked up by ID.
Imports Com.Alvozo.AccesoDatosImpl
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteHistoricoMonitoreosPorEscenarios
    Inherits Telerik.Reporting.Report

#Region "propiedades"

    ''' <summary>
    ''' Backing field read by both data handlers; it matches the report parameter only when assigned
    ''' through the property.
    ''' </summary>
    Private _idEstudio As Int32

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so both hold the same value after
            ' a normal assignment.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _IdEstudioEscenario As Int32

    Public Property IdEstudioEscenario() As Integer
        Get
            Return _IdEstudioEscenario
        End Get
        Set(ByVal value As Integer)
            InicializarEstudioEscenario(value)
            _IdEstudioEscenario = value
        End Set
    End Property

    ''' <summary>
    ''' Pushes the scenario ID into the "IdEstudioEscenario" report parameter, which must exist in
    ''' the report definition.
    ''' </summary>
    Protected Sub InicializarEstudioEscenario(ByVal IdEstudioEscenario As Integer)
        Me.ReportParameters("IdEstudioEscenario").Value = IdEstudioEscenario
    End Sub

    Private _TipoMonitoreo As Int32

    Public Property TipoMonitoreo() As Integer
        Get
            Return _TipoMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMonitoreo(value)
            _TipoMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarTipoMonitoreo(ByVal TipoMonitoreo As Integer)
        Me.ReportParameters("TipoMonitoreo").Value = TipoMonitoreo
    End Sub

    ''' <summary>
    ''' Company ID used for the history query, the logo lookup and the parameter below.
    ''' </summary>
    Private _idEmpresa As Int32
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company through the configuration service and returns the name from the first row,
    ''' so the ID must match a stored company.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds = servicio.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa.Item(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Same pattern as NombreEstudioActual's company counterpart: the first row of TblEstudio
    ''' supplies the name, so an unknown study ID yields no row to read.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim ds As LogicaNegocio.DsEstudio
        Dim servicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ds = servicio.CargarEstudio(IdEstudio)
        Return ds.TblEstudio.Item(0).nombreEstudio
    End Function

    Public Shared Function ReporteHistoricoMonitoreoPorEscenarios() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoPorEscenarios
    End Function

    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.FechaMonitoreo
    End Function

    ''' <summary>
    ''' Formats with the current culture, giving the full weekday name, two-digit day, full month
    ''' name and four-digit year.
    ''' </summary>
    Public Shared Function Fecha(fechaMonitoreo As Date) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs when the report needs data; the four ID fields must already be set through their
    ''' properties.
    ''' </summary>
    Private Sub ReporteHistoricoMonitoreosPorEscenarios_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource

        Dim servicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim datos = servicio.ConsultarHistoricoPorIdEstudioEscenario(IdEmpresa, IdEstudio, IdEstudioEscenario, TipoMonitoreo)
        'se obtiene el objeto procesador
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' Copying the typed table into a plain table named "Table" lets DataMember below select it
        ' by that name.
        Dim dt As New DataTable("Table")
        dt.Merge(datos.TblHistoricoMonitoreo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt


        Dim servicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim data = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row; picLogo shows whatever value the service
        ' stores there.
        picLogo.Value = data.tblEmpresa.Item(0).logo
    End Sub

    ''' <summary>
    ''' Builds the chart by hand from a fresh query with the same four IDs, so its bars line up with
    ''' the rows in the report body.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        Dim seriesbarras As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing series and axis items keeps a second rendering from stacking items on top of
        ' the first.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        seriesbarras.Name = My.Resources.Idioma.Monitoreos
        seriesbarras.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesbarras.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        seriesbarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
        seriesbarras.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        Dim servicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim datos = servicio.ConsultarHistoricoPorIdEstudioEscenario(IdEmpresa, IdEstudio, IdEstudioEscenario, TipoMonitoreo)

        ' Index of the bar item just added; it advances only when colorNivel matches one of the
        ' four cases.
        Dim tam As Int32 = 0
        For Each historico As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In datos.TblHistoricoMonitoreo

            ' Each row adds one bar whose value and label are both the existing-protection figure,
            ' plus one X-axis date label in day/month/year form.
            seriesbarras.AddItem(Convert.ToDouble(historico.proteccionExistenteMonitoreo), CStr(historico.proteccionExistenteMonitoreo))
            Chart1.PlotArea.XAxis.AddItem(historico.fechaMonitoreo.ToString("dd/MM/yyyy"))

            ' The level name picks a two-tone fill for the current bar: for example, the third row
            ' with "rojo" (tam = 2) gets red fading to dark red.
            Select Case historico.colorNivel
                Case "amarillo"
                    seriesbarras(tam).Appearance.FillStyle.MainColor = Color.Yellow
                    seriesbarras(tam).Appearance.FillStyle.SecondColor = Color.Gold
                    seriesbarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tam = tam + 1
                Case "naranja"
                    seriesbarras(tam).Appearance.FillStyle.MainColor = Color.Orange
                    seriesbarras(tam).Appearance.FillStyle.SecondColor = Color.OrangeRed
                    seriesbarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tam = tam + 1
                Case "verde"
                    seriesbarras(tam).Appearance.FillStyle.MainColor = Color.LightGreen
                    seriesbarras(tam).Appearance.FillStyle.SecondColor = Color.Green
                    seriesbarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tam = tam + 1
                Case "rojo"
                    seriesbarras(tam).Appearance.FillStyle.MainColor = Color.Red
                    seriesbarras(tam).Appearance.FillStyle.SecondColor = Color.DarkRed
                    seriesbarras.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    tam = tam + 1
            End Select

        Next

        ' Second series, also of bar type, with a pale fill so it reads apart from the
        ' level-colored bars.
        Dim seriesLinea As New Telerik.Reporting.Charting.ChartSeries()
        seriesLinea.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesLinea.Appearance.FillStyle.MainColor = Color.Snow
        seriesLinea.Appearance.FillStyle.SecondColor = Color.AliceBlue
        seriesLinea.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        seriesLinea.Appearance.TextAppearance.TextProperties.Color = Color.Black
        seriesLinea.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' Iterates the same rows in the same order, so each residual-risk item sits under the same
        ' date as its protection bar.
        For Each historico As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In datos.TblHistoricoMonitoreo
            seriesLinea.AddItem(Convert.ToDouble(historico.riesgoResidualMonitoreo), CStr(historico.riesgoResidualMonitoreo))
        Next

        ' Autoscale is off so the axis keeps the date labels added above instead of generating its
        ' own.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.Series.Add(seriesbarras)
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.Series.Add(seriesLinea)

    End Sub

    ''' <summary>
    ''' Reads the license through the data-access object and appends the first table's first-row
    ''' "nombreEmpresa" value to the localized license text.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim fuente As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim datos As DataSet = fuente.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datos.Tables.Item(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
