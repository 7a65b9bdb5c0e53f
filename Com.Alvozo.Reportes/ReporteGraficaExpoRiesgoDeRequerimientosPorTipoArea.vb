' Builds a Telerik report whose bar chart shows risk-exposure weightings per monitoring category,
' filtered by a monitoring id and an area type id. Setting the company id writes it straight into
' the report parameter. The monitoring and area type ids are read only when the chart raises
' NeedDataSource, so they must be set before rendering. That handler rebuilds the series and the X
' axis from a DAO query, colors the bars from two cycling palettes and attaches the series last.
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports System.Drawing

Partial Public Class ReporteGraficaExpoRiesgoDeRequerimientosPorTipoArea
    Inherits Telerik.Reporting.Report


    Public Sub New()
        InitializeComponent()
        ' The report itself stays unbound; the chart gets its data from its own NeedDataSource
        ' handler.
        Me.DataSource = Nothing
    End Sub


    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the backing field, so if that write throws, the
            ' field keeps its previous value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    Private _idMonitoreoBcp As Integer

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private _idTipoArea As Integer

    Public Property IdTipoArea() As Integer
        Get
            Return _idTipoArea
        End Get
        Set(ByVal value As Integer)
            _idTipoArea = value
        End Set
    End Property


    Public Shared Function Requerimiento() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        Chart1.Legend.Visible = False

        Dim serieBar As New Telerik.Reporting.Charting.ChartSeries()

        ' The series and the axis items are cleared so that a repeated NeedDataSource does not
        ' stack bars or labels from an earlier fill.
        Chart1.Series.Clear()

        Chart1.PlotArea.XAxis.Clear()

        serieBar.Name = My.Resources.Idioma.TipoArea
        serieBar.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serieBar.Appearance.FillStyle.MainColor = Color.YellowGreen
        serieBar.Appearance.FillStyle.SecondColor = Color.Green
        serieBar.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)

        serieBar.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieBar.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim daoCategorias As IDaoCategoriaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo), IDaoCategoriaMonitoreo)


        Dim dsCategorias As DsCategoriaMonitoreoBcp = daoCategorias.ConsultarFactorExpoDeCategoriasSegunReqDeTipoArea(Me.IdMonitoreoBcp, Me.IdTipoArea)

        Dim cadena As String
        Dim cortaCadena As String
        Dim j As Integer

        For Each row As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In dsCategorias.TblCategoriaMonitoreoBcp
            ' Each row adds one bar and, below, one axis label, so labels line up with bars by
            ' position.
            serieBar.AddItem(Convert.ToDouble(row.ponderacionExpoRiesgo))

            'Separo la categoria en palabras 

            cadena = ""

            ' Split with no delimiter breaks on spaces, and consecutive spaces yield empty
            ' entries, which the test below skips.
            Dim palabras() As String = Split(row.descripcionCategoria)

            For j = 0 To palabras.Length - 1
                ' Only the first four words are used, and only those longer than four characters,
                ' each cut to four. For example, "Gestion de riesgos operativos" becomes " Gest
                ' ries oper". The label keeps a leading space and is empty if no word qualifies.
                If palabras(j) <> "" AndAlso j < 4 AndAlso palabras(j).Count > 4 Then
                    cortaCadena = palabras(j).Remove(4)
                    cadena = cadena & " " & cortaCadena

                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(cadena)

        Next


        Dim n As Integer
        Dim serieAColor As Color() = {Drawing.Color.DarkCyan, Drawing.Color.Maroon, Drawing.Color.Purple, Drawing.Color.DarkRed, Drawing.Color.Khaki, _
                                          Drawing.Color.DodgerBlue, Drawing.Color.DarkMagenta, Drawing.Color.MediumVioletRed, Drawing.Color.SeaGreen}

        Dim serieBColor As Color() = {Drawing.Color.MediumAquamarine, Drawing.Color.Chocolate, Drawing.Color.MediumPurple, Drawing.Color.Red, Drawing.Color.FloralWhite, _
                                          Drawing.Color.DeepSkyBlue, Drawing.Color.Orchid, Drawing.Color.MediumOrchid, Drawing.Color.LightSeaGreen}

        n = 0
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In serieBar.Items

            ' The palettes hold nine colors each, so the index wraps after 8, and the tenth bar
            ' reuses the first pair.
            If n > 8 Then
                n = 0
            End If
            item.Appearance.FillStyle.MainColor = serieAColor(n)
            item.Appearance.FillStyle.SecondColor = serieBColor(n)
            n = n + 1
        Next


        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center

        ' Automatic positioning is turned off so that the fixed Y offset below takes effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 21.0F
        ' At 290 degrees the abbreviated labels are drawn slanted rather than horizontal.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after every item has its colors.
        Chart1.Series.Add(serieBar)

    End Sub


End Class
