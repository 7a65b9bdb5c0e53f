' Builds a Telerik bar chart for one company that counts threats per category at four
' residual-risk levels, optionally narrowed to one macroprocess type. IdEmpresa and
' IdTipoMacroproceso must be set before the chart asks for data, because the NeedDataSource
' handler reads them to choose and call the business services. The handler names four coloured
' series from the first four inherent-risk rows. It then walks the consolidated rows, adding one
' abbreviated category label to the X axis and one value to each series per row. The two shared
' functions return caption text from the Idioma resources.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaPerfilRiesgoRRPorCategoria
    Inherits Telerik.Reporting.Report

#Region "Propiedades"

    ''' <summary>
    ''' Company identifier passed to every service query made in Chart1_NeedDataSource.
    ''' </summary>
    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Zero, the Integer default, means no macroprocess filter, so the handler then runs the
    ''' company-wide category query.
    ''' </summary>
    Dim _idTipoMacroproceso As Integer
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Returns the threat-count caption from the Idioma resources, and is shared so no report
    ''' instance is needed to read it.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String

        Return My.Resources.Idioma.NumeroAmenazas

    End Function

    Public Shared Function NivelRiesgo() As String

        Return My.Resources.Idioma.NivelRiesgo

    End Function

#End Region

#Region "Constructor"

    Public Sub New()
        Me.InitializeComponent()
    End Sub


    ''' <summary>
    ''' Runs when Chart1 requests data, and rebuilds every series and axis item from the services on
    ''' each call.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        ' With the legend hidden, the position and marker settings around this line only take
        ' effect if it is made visible again.
        Chart1.Legend.Visible = False
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        Dim chartSeries1 As ChartSeries
        Dim chartSeries2 As ChartSeries
        Dim chartSeries3 As ChartSeries
        Dim chartSeries4 As ChartSeries

        Dim IConfiguracionElementoSGR As IConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), 
                                                                                IConfiguracionElementoSGR)

        ' Series names come from rows 0 to 3 of this table, so it must hold at least four rows,
        ' and their order decides which name goes on the red, orange, yellow and green series.
        Dim DsRiesgoInherente As DsRiesgoInherente = IConfiguracionElementoSGR.ConsultarRiesgoInherente(Me.IdEmpresa)

        chartSeries1 = New ChartSeries()
        chartSeries2 = New ChartSeries()
        chartSeries3 = New ChartSeries()
        chartSeries4 = New ChartSeries()

        chartSeries1.Name = DsRiesgoInherente.TblRiesgoInherente.Rows(0).Item("descripcion").ToString()
        chartSeries1.Type = ChartSeriesType.Bar
        chartSeries1.Appearance.FillStyle.MainColor = Color.Red
        chartSeries1.Appearance.FillStyle.SecondColor = Color.DarkRed

        chartSeries2.Name = DsRiesgoInherente.TblRiesgoInherente.Rows(1).Item("descripcion").ToString()
        chartSeries2.Type = ChartSeriesType.Bar
        chartSeries2.Appearance.FillStyle.MainColor = Color.Orange
        chartSeries2.Appearance.FillStyle.SecondColor = Color.DarkOrange

        chartSeries3.Name = DsRiesgoInherente.TblRiesgoInherente.Rows(2).Item("descripcion").ToString()
        chartSeries3.Type = ChartSeriesType.Bar
        chartSeries3.Appearance.FillStyle.MainColor = Color.Yellow
        chartSeries3.Appearance.FillStyle.SecondColor = Color.Yellow

        chartSeries4.Name = DsRiesgoInherente.TblRiesgoInherente.Rows(3).Item("descripcion").ToString()
        chartSeries4.Type = ChartSeriesType.Bar
        chartSeries4.Appearance.FillStyle.MainColor = Color.Green
        chartSeries4.Appearance.FillStyle.SecondColor = Color.Green

        Dim IConsolidadoRiesgoResidual As IConsolidadoRiesgoResidual = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), 
                                                                                  IConsolidadoRiesgoResidual)
        Dim DsRangoPeridaPerfil As DsRangoPeridaPerfil

        ' For an Integer, Nothing equals 0, so any nonzero IdTipoMacroproceso selects the
        ' per-process query.
        If Not IdTipoMacroproceso = Nothing Then
            DsRangoPeridaPerfil = IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRCategoriaPorTipoProceso(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            DsRangoPeridaPerfil = IConsolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRCategoria(Me.IdEmpresa)
        End If

        ' Clearing first keeps a repeated data request from stacking old series and labels on top
        ' of the new ones.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        Dim i As Integer = 0

        For Each DsFila As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In DsRangoPeridaPerfil.TblRangoPerdidaPerfil.Rows

            Dim linea As String = ""
            ' Formateando el valor de la categoria para que muestre unicamente las primeras letras de cada palabra.

            Dim palabra As String
            Dim descripcion As String = DsFila.descripcionCategoria
            Dim words() As String = Split(descripcion, " ")
            Dim j As Integer

            ' Only the first four words are looked at, and only words longer than four characters
            ' are kept, each cut to four. For example, 'Gestion de Recursos Humanos' gives ' Gest
            ' Recu Huma' with a leading space, and 'de' is dropped. Empty entries from double
            ' spaces are skipped, and a category made only of short words yields an empty label.
            For j = 0 To words.Length - 1
                If words(j) <> "" Then
                    If j < 4 Then
                        If words(j).Count > 4 Then
                            palabra = words(j).Remove(4)
                            linea &= " " & palabra
                        End If
                    End If
                End If
            Next

            Me.Chart1.PlotArea.XAxis.AddItem(linea)

            ' Each row adds exactly one item to every series, so i is the index of the item just
            ' added in all four, and bars stay aligned with the axis label added above.
            chartSeries1.AddItem(DsFila.totalAmenazasMuyAlto)
            chartSeries1.Items(i).Appearance.FillStyle.MainColor = Color.Red
            chartSeries1.Items(i).Appearance.FillStyle.SecondColor = Color.DarkRed

            chartSeries2.AddItem(DsFila.totalAmenazasGrave)
            chartSeries2(i).Appearance.FillStyle.MainColor = Color.Orange
            chartSeries2(i).Appearance.FillStyle.SecondColor = Color.DarkOrange

            chartSeries3.AddItem(DsFila.totalAmenazasAlto)
            chartSeries3.Items(i).Appearance.FillStyle.MainColor = Color.Yellow
            chartSeries3.Items(i).Appearance.FillStyle.SecondColor = Color.Yellow

            chartSeries4.AddItem(DsFila.totalAmenazasAceptable)
            chartSeries4.Items(i).Appearance.FillStyle.MainColor = Color.Green
            chartSeries4.Items(i).Appearance.FillStyle.SecondColor = Color.DarkGreen

            i += 1

        Next

        ' With AutoScale off, the axis shows the items added in the loop rather than generated
        ' ticks. Labels are placed by hand at Y 20 and rotated 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290    ' 20 o 290
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Series are attached only after they are filled, and the order in which they are added
        ' sets the order of the bars within each category.
        Chart1.Series.Add(chartSeries1)
        Chart1.Series.Add(chartSeries2)
        Chart1.Series.Add(chartSeries3)
        Chart1.Series.Add(chartSeries4)

    End Sub

#End Region

End Class
