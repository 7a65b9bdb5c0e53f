' Builds a bar chart of threat totals per risk category for a Telerik report. The caller sets
' IdArea, IdEmpresa and IdTipoProceso before rendering, because Chart1_NeedDataSource reads them
' when the chart asks for data. That handler resets the chart, styles one series, fetches the
' consolidated data through the service locator, and adds one bar plus one abbreviated axis label
' per returned row. The shared functions expose localized captions from resources.
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoGeneralTotalAmenanazasPorAreasYCategorias

    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property


    ''' <summary>
    ''' Zero selects the general consolidation query in Chart1_NeedDataSource; any other value
    ''' selects the process-type query.
    ''' </summary>
    Private _idTipoProceso As Integer
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property


    ''' <summary>
    ''' Shared, so it can be called without a report instance; it returns the localized caption
    ''' text.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Sub New()
        ' This call is required by the Telerik Report Designer.
        InitializeComponent()

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first keeps series and axis items from piling up if the chart requests data
        ' more than once.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        'Construct new chart series, assign data field ...
        Dim series As New Telerik.Reporting.Charting.ChartSeries
        series.Name = "Categorias"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Defines the fill color of the series in the chart.
        series.Appearance.FillStyle.MainColor = Color.LightBlue
        series.Appearance.FillStyle.SecondColor = Color.Blue
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim laLogicaServicio As LogicaNegocio.IConsolidadoRiesgoInherente
        laLogicaServicio = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim loDatosGrafica As LogicaNegocio.DsCategoriaRiesgo
        ' The Integer is converted to Boolean, so any nonzero IdTipoProceso takes this branch.
        If Me.IdTipoProceso Then
            loDatosGrafica = laLogicaServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(Me.IdArea, Me.IdTipoProceso, Me.IdEmpresa)
        Else
            loDatosGrafica = laLogicaServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(Me.IdArea, Me.IdEmpresa)
        End If

        For Each row As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo.TblCategoriaRiesgoRow In loDatosGrafica.TblCategoriaRiesgo.Rows
            ' The bar and its axis label are added in the same iteration, so they stay paired by
            ' index.
            series.AddItem(CType(row.TotalAmenazas, Double))
            Dim lsDescripionAbreviada As String = ""
            Dim lsdesc As String = row.descripcionCategoria
            ' Splitting on single spaces yields empty entries for repeated spaces; those are
            ' skipped below but still count toward the index limit.
            Dim lalvResultado() As String = Split(lsdesc, " ")
            Dim x As Integer
            For x = 0 To lalvResultado.Length - 1
                If lalvResultado(x) = "" Then Continue For
                ' Only the first four split positions are used, and only words longer than four
                ' characters are kept, cut to four. Shorter words are dropped. For example,
                ' "Fallas de equipos electricos" becomes " Fall equi elec", with a leading space.
                If x < 4 Then
                    If lalvResultado(x).Count > 4 Then
                        Dim Palabra As String
                        Palabra = lalvResultado(x).Remove(4)
                        lsDescripionAbreviada = lsDescripionAbreviada & " " & Palabra
                    End If
                End If
            Next x
            Chart1.PlotArea.XAxis.AddItem(lsDescripionAbreviada)
        Next

        ' With autoscale off, the axis shows the items added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are tilted to 290 degrees and fixed 20 units down so the long abbreviations fit.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        'Add the series to the chart.
        Chart1.Series.Add(series)

    End Sub

End Class
