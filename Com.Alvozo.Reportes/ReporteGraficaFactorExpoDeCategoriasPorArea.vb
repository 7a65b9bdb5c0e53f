' Builds an area-chart report that plots each category's weighted exposure value for the
' monitoring identified by IdMonitoreoBcp, with shortened category names on the X axis. Callers
' set IdMonitoreoBcp, and IdEmpresa, which is also copied into the report parameter, before
' rendering. The chart's NeedDataSource handler reads IdMonitoreoBcp to query the data access
' layer. It then rebuilds the series and axis labels from scratch, colors each point from a
' repeating palette, and attaches the series last.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReporteGraficaFactorExpoDeCategoriasPorArea
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' The report itself has no data source; the chart loads its own rows in
        ' Chart1_NeedDataSource.
        Me.DataSource = Nothing
    End Sub

#Region "Propiedades"
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so once the setter returns, both
            ' hold the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Se registrar el paramentro
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            ' Chart1_NeedDataSource uses this value as the query key, so it must be set before the
            ' report renders.
            _idMonitoreoBcp = value
        End Set
    End Property
    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

#End Region

#Region "Grafica de Area"
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.BottomLeft
        Chart1.Legend.Visible = False
        Dim serieDeValores As New Telerik.Reporting.Charting.ChartSeries()

        ' Clearing existing series and axis items stops a repeated NeedDataSource call from
        ' stacking duplicate points and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serieDeValores.Name = My.Resources.Idioma.TipoArea
        serieDeValores.Type = Telerik.Reporting.Charting.ChartSeriesType.Area
        serieDeValores.Appearance.FillStyle.MainColor = Color.YellowGreen
        serieDeValores.Appearance.FillStyle.SecondColor = Color.Green
        serieDeValores.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serieDeValores.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieDeValores.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.[Inside]


        Dim dao As IDaoAreaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAreaMonitoreoBcp)
        Dim ds As DsCategoriaMonitoreoBcp = dao.ConsultarFactorExpoDeCategoriasPorArea(Me.IdMonitoreoBcp)

        ' Each row adds one point and one X-axis label in the same order, so point n lines up with
        ' label n.
        For Each row As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In ds.TblCategoriaMonitoreoBcp
            serieDeValores.AddItem(row.ponderacionExpoRiesgo)
            Dim nombreCategoria As String = ""
            Dim palabras() As String = Split(row.descripcionCategoria, " ")
            Dim palabra As String
            ' Only split positions 0 to 3 are considered, and empty entries from consecutive
            ' spaces are skipped.
            For p As Integer = 0 To palabras.Length - 1
                palabra = palabras(p)
                If palabra <> "" Then
                    If p < 4 Then

                        ' Only words longer than four characters contribute their first four
                        ' characters, each preceded by a space. For example, "Gestion de Recursos
                        ' Humanos" gives " Gest Recu Huma".
                        If palabra.Count > 4 Then
                            Dim abv As String = palabra.Remove(4)
                            nombreCategoria = nombreCategoria & " " & abv
                        End If


                    End If
                End If
            Next
            ' If no word qualifies, the label is an empty string, but the point still gets its
            ' axis slot.
            Chart1.PlotArea.XAxis.AddItem(nombreCategoria)
        Next

        'Colores para las areas
        Dim x As Integer = 0
        Dim colorInicial() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colorFinal() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}


        For Each serieitem As Telerik.Reporting.Charting.ChartSeriesItem In serieDeValores.Items

            ' There are nine color pairs at indexes 0 to 8. The tenth point wraps to index 0, so
            ' points 1, 10 and 19 share DarkCyan and MediumAquamarine.
            If (x > 8) Then
                x = 0 'reset para iniciar con los colores desde el inicio
            End If
            serieitem.Appearance.FillStyle.MainColor = colorInicial(x)
            serieitem.Appearance.FillStyle.SecondColor = colorFinal(x)
            x = x + 1
        Next

        'grados de inclinacion del eje x      
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after every item has been colored.
        Chart1.Series.Add(serieDeValores)


    End Sub
#End Region


End Class
