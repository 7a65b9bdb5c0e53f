' Builds a Telerik report that shows the average existing protection and the average residual risk
' for each organizational area of one company, study and monitoring. The three Id property setters
' copy each value into the matching report parameter and a backing field. The two NeedDataSource
' handlers read only the fields, so the properties must be set before the report is processed. The
' report handler binds the query result as a table and loads the company logo. The chart handler
' runs the same query again and draws two bar series, colouring each protection bar from a colour
' label in its row. The shared functions return localized captions from the Idioma resources,
' company and study names from services, and a license line.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports System.Drawing
Partial Public Class ReporteRiesgoResidualYProteccionExistentePorArea
    Inherits Telerik.Reporting.Report
    Sub New()
        InitializeComponent()
    End Sub

    'parametros
    Private _idEstudio As Integer
    ''' <summary>
    ''' The setter writes the report parameter first and the field second, so the parameter and the
    ''' value the data handlers read stay the same.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' The parameter is looked up by its string name, so the name must match a parameter defined on
    ''' the report.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreo As Integer
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitero As Integer)
        Me.ReportParameters("IdMonitoreo").Value = IdMonitero
    End Sub

    'funciones
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        ' Resolves the company configuration service, loads that company's dataset and returns the
        ' name from row 0, so at least one row must come back for the id.
        Dim configuracionE As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa

        configuracionE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsE As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsE = configuracionE.CargarEmpresa(IdEmpresa)

        Return dsE.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' This and the caption functions below return strings from the Idioma resource class, which
    ''' resolves them for the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort()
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
    ''' Works like NombreEmpresaActual, but through the stage-one risk management service, and takes
    ''' the name from the first row of TblEstudio.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim servicioEstudio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As Com.Alvozo.LogicaNegocio.DsEstudio
        dsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    ''' <summary>
    ''' Returns the resource string that shares the report's class name.
    ''' </summary>
    Public Shared Function co() As String
        Return My.Resources.Idioma.ReporteRiesgoResidualYProteccionExistentePorArea
    End Function
    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Returns the plural AreasOrganizacionales resource, unlike AreaOrganizacional above.
    ''' </summary>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function

    'funcioness para controles
    Private Sub ReporteRiesgoResidualYProteccionExistentePorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim d As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim ds As DataSet
        ' Reads the three Id fields, not the report parameters, and passes a fixed 0 as the last
        ' argument.
        ds = d.CumplimientoXAreaEscenarioPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        ' sender is the processing instance of the report, so the data source set below applies to
        ' this run only.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        ' Merging the first result table into a new table named "Table" gives it the name that
        ' DataMember expects.
        dt.Merge(ds.Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim configuracionE As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsE As Com.Alvozo.LogicaNegocio.DsEmpresa
        dsE = configuracionE.CargarEmpresa(IdEmpresa)

        ' The logo comes from the first company row, loaded the same way as in
        ' NombreEmpresaActual.
        picLogo.Value = dsE.tblEmpresa(0).logo
    End Sub

    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        Chart1.Legend.Visible = False
        Dim serieProteccionExistente As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and the x-axis items first keeps repeated runs of this handler from
        ' adding duplicate bars or labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serieProteccionExistente.Name = My.Resources.Idioma.ProteccionExistente
        serieProteccionExistente.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieProteccionExistente.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieProteccionExistente.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.MaxItemValue
        Dim tableProteccionExistente As Data.DataSet
        Dim d As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim contador As Integer
        ' This query is separate from the report's own data source and uses the same arguments, so
        ' the chart and the report show the same rows.
        tableProteccionExistente = d.CumplimientoXAreaEscenarioPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        For Each row As DataRow In tableProteccionExistente.Tables(0).Rows
            ' The bar value and its label are both promedioPE, so each bar is labelled with its
            ' own average.
            serieProteccionExistente.AddItem(row("promedioPE"), row("promedioPE"))

            Dim coluymna = row("promedioColorPE")
            ' contador points at the bar to colour and moves up only when one of the four colour
            ' labels matches. For example, rows marked "rojo" then "verde" give bar 0 Red/DarkRed
            ' and bar 1 LightGreen/Green.
            If coluymna = "amarillo" Then
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                serieProteccionExistente(contador).Appearance.FillStyle.MainColor = Color.Yellow
                serieProteccionExistente(contador).Appearance.FillStyle.SecondColor = Color.Gold
                contador = contador + 1
            ElseIf coluymna = "naranja" Then
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                serieProteccionExistente(contador).Appearance.FillStyle.MainColor = Color.Orange
                serieProteccionExistente(contador).Appearance.FillStyle.SecondColor = Color.OrangeRed
                contador = contador + 1
            ElseIf coluymna = "verde" Then
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                serieProteccionExistente(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                serieProteccionExistente(contador).Appearance.FillStyle.SecondColor = Color.Green
                contador = contador + 1
            ElseIf coluymna = "rojo" Then
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = Color.Black
                serieProteccionExistente(contador).Appearance.FillStyle.MainColor = Color.Red
                serieProteccionExistente(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                contador = contador + 1
            End If

            ' One x-axis label, the area id, is added per row, in the same order as the bars, so
            ' each label lines up with its bar.
            Chart1.PlotArea.XAxis.AddItem(row("idArea"))

        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' Turning automatic label placement and axis autoscale off makes the axis use the fixed
        ' offset of 5 and the labels added above.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serieProteccionExistente)

        ' The residual risk series uses one uniform fill and is built from the same rows in the
        ' same order, so each of its bars sits beside the protection bar for the same area.
        Dim serieRiesgoResidual As New Telerik.Reporting.Charting.ChartSeries
        serieRiesgoResidual.Name = My.Resources.Idioma.RiesgoResidual
        serieRiesgoResidual.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRiesgoResidual.Appearance.FillStyle.MainColor = Color.Snow
        serieRiesgoResidual.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieRiesgoResidual.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        serieRiesgoResidual.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieRiesgoResidual.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.MaxItemValue
        For Each row As DataRow In tableProteccionExistente.Tables(0).Rows
            serieRiesgoResidual.AddItem(row("promedioRR"), row("promedioRR"))
        Next

        Chart1.Series.Add(serieRiesgoResidual)
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionE As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionE = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoE As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet

        ' The license query is made through a data access object directly and returns its rows as
        ' a DataSet.
        ds = daoE.LicenciaAdquirida(IdEmpresa)

        ' The text is the literal prefix, the license caption, a space and nombreEmpresa from the
        ' first license row. The & operator turns that object value into a string.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
