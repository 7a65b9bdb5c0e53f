' Draws a Telerik chart of per-category exposure weightings for one BCP monitoring record. Callers
' set IdEmpresa, which is also written into the report parameter of that name, and IdMonitoreoBcp,
' which the chart's NeedDataSource handler passes to the data-access query. The handler rebuilds
' the series and X-axis from scratch, adding one value and one shortened label per returned row.
' It then tints each item from two parallel nine-color palettes.
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Partial Public Class ReporteGraficaFactorExpoDeCategoriasPorActividad
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' The chart fetches its own data in NeedDataSource rather than through a report-level data
        ' source.
        Me.DataSource = Nothing

    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Setting the property also writes the value into the IdEmpresa report parameter, so
            ' the field and the parameter stay in step.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Never copied into a report parameter; it has to be set before the chart asks for data,
    ''' because NeedDataSource reads it to run the query.
    ''' </summary>
    Dim _idMonitoreoBcp As Integer

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and axis first means a repeated NeedDataSource call rebuilds the
        ' chart instead of appending to items from an earlier call.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Name = My.Resources.Idioma.TipoArea                 ' Llenado de la serie
        serie.Type = CType(1, ChartSeriesType)
        serie.Appearance.FillStyle.MainColor = Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        Dim actividadRecuperacionAD As IDaoActividadMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo), IDaoActividadMonitoreo)
        Dim tabla As LogicaNegocio.DsCategoriaMonitoreoBcp = actividadRecuperacionAD.ConsultarFactorExpoDeCategoriasVistaPorActividad(IdMonitoreoBcp)

        ' Each row adds its value and its axis label in the same pass, so series item i always
        ' pairs with axis label i.
        For Each fila As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In tabla.TblCategoriaMonitoreoBcp
            serie.AddItem(Convert.ToDouble(fila.ponderacionExpoRiesgo))
            Dim AreasPlantilla As String = ""
            Dim txt As String = fila.descripcionCategoria
            Dim tamano As String() = Split(txt, " ")
            Dim largo2 As String

            ' Only tokens at positions 0 to 3 count, empty ones included, and only tokens longer
            ' than four characters survive, cut to four. For example, "Gestion de Recursos
            ' Humanos" gives " Gest Recu Huma": "de" is dropped, and the label keeps a leading
            ' space.
            For V1 As Integer = 0 To tamano.Length - 1
                If Not tamano(V1) = "" Then
                    If V1 < 4 Then
                        If tamano(V1).Count > 4 Then
                            largo2 = tamano(V1).Remove(4)
                            AreasPlantilla = AreasPlantilla + " " + largo2
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(AreasPlantilla)

        Next

        ' Colores palidos como color principal del relleno de cada barra, colores medio profundos como color secundario
        Dim contadorColor As Integer
        contadorColor = 0
        Dim areasPalidas As System.Drawing.Color() = {Color.PaleGreen, Color.LightBlue, Color.LightYellow, Color.Honeydew, Color.Plum, Color.Lavender, Color.Beige, Color.GhostWhite, Color.SeaGreen}
        Dim areasOscuras As System.Drawing.Color() = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Yellow, Color.DarkSeaGreen, Color.Orchid, Color.Gray, Color.Khaki, Color.CadetBlue, Color.LightSeaGreen}

        For Each elemento As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            ' The nine colors are reused cyclically: the tenth item (index 9) resets the counter
            ' and gets PaleGreen/MediumSeaGreen again, and so on.
            If contadorColor > 8 Then
                contadorColor = 0
            End If
            ' The pale color is the main fill and the darker one at the same index is the second
            ' fill. This replaces the series-wide YellowGreen/Green set earlier.
            elemento.Appearance.FillStyle.MainColor = areasPalidas(contadorColor)
            elemento.Appearance.FillStyle.SecondColor = areasOscuras(contadorColor)
            contadorColor += 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ' Auto positioning is turned off so that the fixed Y offset and rotation below take effect
        ' on the category labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The series is added only after all of its items are filled and colored.
        Chart1.Series.Add(serie)

    End Sub

End Class
