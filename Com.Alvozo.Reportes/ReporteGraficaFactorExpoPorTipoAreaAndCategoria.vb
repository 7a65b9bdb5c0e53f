' Draws a bar chart of the exposure weighting per category for one BCP monitoring. The company id
' is pushed into a report parameter, while IdMonitoreoBcp is kept only in a field and read when
' the chart asks for data. In Chart1_NeedDataSource, each row returned by the data-access object
' becomes one bar value and one shortened axis label, in the same order. Bars then get colours
' from two fixed nine-entry palettes.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Partial Public Class ReporteGraficaFactorExpoPorTipoAreaAndCategoria
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' The report's own data source is cleared after designer setup, because the chart queries its
    ''' data in Chart1_NeedDataSource.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the telerik Report Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' The report parameter is written before the field, so the two always hold the same
            ' value after a set.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Expects the report to define a parameter named IdEmpresa.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' This field has no side effects. Chart1_NeedDataSource reads it for its query, so it must be
    ''' set before the chart is rendered.
    ''' </summary>
    Dim _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal Value As Integer)
            _idMonitoreoBcp = Value
        End Set
    End Property

    ''' <summary>
    ''' TipoArea returns the Categorias resource text, and ExpoRiesgo returns the
    ''' PorcCumplimientoReq text.
    ''' </summary>
    Public Shared Function TipoArea() As String
        Return My.Resources.Idioma.Categorias
    End Function
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
        Dim dataserie As New ChartSeries()
        ' Clearing series and axis items first keeps a repeated data request from adding items
        ' twice.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        dataserie.Name = My.Resources.Idioma.TipoArea
        dataserie.Type = ChartSeriesType.StackedBar
        dataserie.Appearance.FillStyle.MainColor = Color.YellowGreen
        dataserie.Appearance.FillStyle.SecondColor = Color.Green
        dataserie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        dataserie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        dataserie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo), IDaoTipoAreaMonitoreo)
        Dim dsCategorias As LogicaNegocio.DsCategoriaMonitoreoBcp = daoTipoAreaMonitoreo.ConsultarFactorExpoDelPlanPorCategorias(IdMonitoreoBcp)
        Dim categoria As LogicaNegocio.DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow
        Dim etiquetax As String = ""
        ' Adding one value and one axis item per row keeps each bar aligned with its label by
        ' position.
        For Each categoria In dsCategorias.TblCategoriaMonitoreoBcp
            dataserie.AddItem(Convert.ToDouble(categoria.ponderacionExpoRiesgo))
            etiquetax = ""
            Dim cadenaEtiquetax As String = categoria.descripcionCategoria
            Dim arreglo() As String = Split(cadenaEtiquetax, " ")
            Dim cad As String
            Dim i As Integer
            ' Only split positions 0 to 3 are checked, and empty entries from double spaces count
            ' as positions. Words longer than four characters are cut to four, and shorter ones
            ' are dropped. For example, "Gestion de la Continuidad" gives " Gest Cont".
            For i = 0 To arreglo.Length - 1
                If arreglo(i) <> "" Then
                    If (i < 4) Then
                        If (arreglo(i).Count > 4) Then
                            cad = arreglo(i).Remove(4)
                            etiquetax = etiquetax & " " & cad
                        End If

                    End If
                End If

            Next
            Chart1.PlotArea.XAxis.AddItem(etiquetax)
        Next

        Dim contador As Integer = 0
        ' dsColor and sdColor are paired by index and hold nine entries each.
        Dim dsColor() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim sdColor() As Color = {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}
        Dim item As Telerik.Reporting.Charting.ChartSeriesItem
        For Each item In dataserie.Items
            ' The index wraps after 8, so the tenth bar reuses the first colour pair.
            If contador > 8 Then
                contador = 0
            End If
            item.Appearance.FillStyle.MainColor = dsColor(contador)
            item.Appearance.FillStyle.SecondColor = sdColor(contador)
            contador = contador + 1
        Next
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        ' With AutoScale off, the axis keeps the category labels added above.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(dataserie)

    End Sub
End Class
