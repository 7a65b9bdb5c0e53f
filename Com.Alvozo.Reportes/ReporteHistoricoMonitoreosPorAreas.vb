' Report that lists and charts a company's monitoring history for one study area. Four integer
' properties store their values in backing fields and copy them into same-named report parameters
' as they are set. The report's NeedDataSource handler and the chart's NeedDataSource handler each
' call the same history query with those four fields, so all four must be set before the report is
' processed. The shared functions return localized label text from the resource class, or company,
' study and license names looked up by id through the service locator or a data access object.
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Imports System
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Partial Public Class ReporteHistoricoMonitoreosPorAreas
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing field read by both NeedDataSource handlers when they build the history query.
    ''' </summary>
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get

        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so once the setter returns, the
            ' parameter and the property hold the same value.
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property
    Private _IdEstudioArea As Integer
    Public Property IdEstudioArea() As Integer
        Get
            Return Me._IdEstudioArea
        End Get

        Set(ByVal value As Integer)
            ' Same pattern as IdEstudio: the area id reaches both the "IdEstudioArea" report
            ' parameter and the field used by the data queries.
            InicializarEstudioArea(value)
            Me._IdEstudioArea = value
        End Set
    End Property
    Protected Sub InicializarEstudioArea(ByVal IdEstudioArea As Integer)
        Me.ReportParameters("IdEstudioArea").Value = IdEstudioArea
    End Sub

    Private _TipoMonitoreo As Integer
    Public Property TipoMonitoreo() As Integer
        Get
            Return Me._TipoMonitoreo
        End Get

        Set(ByVal value As Integer)
            InicializarTipoMonitoreo(value)
            Me._TipoMonitoreo = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the monitoring type into the "TipoMonitoreo" report parameter; the setter calls this
    ''' before it stores the field.
    ''' </summary>
    Protected Sub InicializarTipoMonitoreo(ByVal TipoMonitoreo As Integer)
        Me.ReportParameters("TipoMonitoreo").Value = TipoMonitoreo
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get

        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the company id into the "IdEmpresa" report parameter; the same id later selects the
    ''' history rows and the logo.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtener nombre de la empresa actual
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        ' The company configuration service comes from the locator on every call, so nothing is
        ' cached between calls.
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read; if the id matches no company, indexing row 0
        ' of the empty table throws instead of returning a name.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Obtiene el texto de la página
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Obtiene el nombre de empresa
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Obtiene el nombre de estudio
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Obtiene el nombre de estudio
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Obtener nombre del estudio actual
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim estudio As DsEstudio
        Dim serviciocriba As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Loads the study through the first-stage risk service; as with the company name, only row
        ' 0 is used and an empty result throws.
        estudio = serviciocriba.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio(0).nombreEstudio
    End Function

    ''' <summary>
    ''' Obtiene el texto de titulo de reporte
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReporteHistoricoMonitoreoPorAreas() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoPorAreas
    End Function

    ''' <summary>
    ''' Obtiene el texto de fecha
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.FechaMonitoreo
    End Function

    ''' <summary>
    ''' Obtiene la fecha de monitoreo con formato
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        ' The format gives the weekday name, a two-digit day, the full month name and a four-digit
        ' year, separated by spaces; day and month names follow the current thread culture.
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    ''' <summary>
    ''' Obtiene el porcentaje de PE
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    ''' <summary>
    ''' Obtiene el porcentaje de RR
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    ''' <summary>
    ''' Obtiene el porcentaje de cumplimiento
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Obtiene el texto de monitoreos
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function

    ''' <summary>
    ''' Designer initialization must run before any property setter, because the setters index
    ''' ReportParameters by name.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El llamado requerido por el diseñador.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs when the report needs data. It binds the history rows and loads the company logo into
    ''' the report's picture box.
    ''' </summary>
    Private Sub ReporteHistoricoMonitoreosPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim serviciocriba As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim historicosmonitoreos As DsHistoricoMonitoreo

        ' Uses the values stored through the four properties; the chart handler sends the same
        ' query again.
        historicosmonitoreos = serviciocriba.ConsultarHistoricoPorIdEstudioArea(Me.IdEmpresa, Me.IdEstudio, Me.IdEstudioArea, Me.TipoMonitoreo)

        ' Binding is applied to the processing instance passed as sender, not to the report
        ' definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' Merge copies the typed history table into a plain DataTable named "Table"; the
        ' DataMember set next must match that name.
        Dim dt As New DataTable("Table")
        dt.Merge(historicosmonitoreos.TblHistoricoMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim serviciosempresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = serviciosempresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo comes from the first company row, so a missing company throws here after the
        ' data has already been bound.
        Me.picLogo.Value = empresa.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Builds the chart when it is processed: one bar per history row, made of two StackedBar100
    ''' series, existing protection and residual risk.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim serie1 As Telerik.Reporting.Charting.ChartSeries
        Dim serie2 As Telerik.Reporting.Charting.ChartSeries
        Dim historicosmonitoreos As DsHistoricoMonitoreo
        Dim index As Integer

        ' The legend position is set, but the legend is then hidden.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Me.Chart1.Legend.Visible = False

        'Creamos una serie para incializar los valores
        serie1 = New Telerik.Reporting.Charting.ChartSeries()

        'Limpiamos las series y los valores que pudieran contener
        Me.Chart1.Series.Clear()
        ' Series and x-axis items are cleared first, so a repeated call starts from an empty chart
        ' rather than adding to an old one.
        Me.Chart1.PlotArea.XAxis.Clear()

        'Configuramos la serie
        serie1.Name = My.Resources.Idioma.Monitoreos
        ' With StackedBar100 each bar is scaled to 100%. For example, protection 30 and residual
        ' risk 10 draw as segments of 75% and 25%.
        serie1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim serviciocriba As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)

        'Obtenemos los años
        historicosmonitoreos = serviciocriba.ConsultarHistoricoPorIdEstudioArea(Me.IdEmpresa, Me.IdEstudio, Me.IdEstudioArea, Me.TipoMonitoreo)


        index = 0
        ' Each row adds one protection item and one date label, in table order, so item n and axis
        ' label n describe the same monitoring.
        For Each row As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In historicosmonitoreos.TblHistoricoMonitoreo
            'Agregamos los años y las protecciones existentes
            serie1.AddItem(Convert.ToDouble(row.proteccionExistenteMonitoreo), row.proteccionExistenteMonitoreo)
            Me.Chart1.PlotArea.XAxis.AddItem(row.fechaMonitoreo.ToString("dd/MM/yyyy"))


            ' Only the four listed color names change an item's gradient fill, and index advances
            ' only in those four cases. Any other value leaves the series' default fill.
            Select Case row.colorNivel
                Case "amarillo"
                    serie1.Item(index).Appearance.FillStyle.MainColor = Color.Yellow
                    serie1.Item(index).Appearance.FillStyle.SecondColor = Color.Gold
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    index = index + 1
                Case "naranja"
                    serie1.Item(index).Appearance.FillStyle.MainColor = Color.Orange
                    serie1.Item(index).Appearance.FillStyle.SecondColor = Color.OrangeRed
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    index = index + 1
                Case "verde"
                    serie1.Item(index).Appearance.FillStyle.MainColor = Color.LightGreen
                    serie1.Item(index).Appearance.FillStyle.SecondColor = Color.Green
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    index = index + 1
                Case "rojo"
                    serie1.Item(index).Appearance.FillStyle.MainColor = Color.Red
                    serie1.Item(index).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serie1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    index = index + 1
            End Select
        Next

        ' The second series stacks onto the same bars and uses one light gradient for every item.
        serie2 = New Telerik.Reporting.Charting.ChartSeries()
        serie2.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100

        'Configuramos la serie
        serie2.Appearance.FillStyle.MainColor = Color.Snow
        serie2.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serie2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' This second pass reads rows in the same order as the first, so each residual value lands
        ' on the same x position as its protection value.
        For Each row As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In historicosmonitoreos.TblHistoricoMonitoreo
            'Agregamos los riesgos reiduales
            serie2.AddItem(Convert.ToDouble(row.riesgoResidualMonitoreo), row.riesgoResidualMonitoreo)

        Next

        'Colocamos el valor de automatico falso para que se tome el valor real en los valores en X
        Me.Chart1.PlotArea.XAxis.AutoScale = False

        ' Both series are added only after all their items exist, so the chart never holds a
        ' partly filled series.
        Me.Chart1.Series.Add(serie1)
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Me.Chart1.Series.Add(serie2)
    End Sub
    ''' <summary>
    ''' Builds a license caption. The company name comes from the first row of the first table
    ''' returned by the data access object's license query.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As Configuracion.IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoempresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dt As DataSet = daoempresa.LicenciaAdquirida(IdEmpresa)
        ' A fixed prefix, the localized license word, a space and the company name are joined; the
        ' row item is an Object, and & turns it into text. If the query returns no rows, the
        ' Rows(0) lookup throws.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dt.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
