' Builds a bar chart of inherent-risk values per risk category for one study. When the chart
' requests data, the handler fetches the consolidated dataset through the service locator, using
' whatever IdEstudio holds at that moment. It then adds one bar per category row, colored by the
' row's level, and one X-axis label abbreviated from the row's description. IdEstudio must
' therefore be set before the report renders; otherwise it is zero.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles

Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorProcesosYCategorias
    Inherits Telerik.Reporting.Report
    Private _idEstudio As Integer

    ''' <summary>
    ''' Returns localized resource text, so labels using these shared functions follow the resource
    ''' culture.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Property IdEstudio() As Integer
        Set(ByVal Value As Integer)
            Me._idEstudio = Value
        End Set
        Get
            Return Me._idEstudio
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clearing series and axis items first keeps a repeated data request from stacking extra bars
    ''' and labels onto earlier ones.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom
        CType(Chart1.Legend, ChartBaseLabel).Visible = False

        Dim series As New ChartSeries()
        series.Name = "Categorias"
        series.Type = ChartSeriesType.Bar

        series.Appearance.FillStyle.MainColor = Drawing.Color.YellowGreen
        series.Appearance.FillStyle.SecondColor = Drawing.Color.Green
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Tangent
        series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.CenterPoint


        Dim servicio As IConsolidadoRiesgoInherente
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsprocesos = servicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(Me.IdEstudio)
        ' i is advanced in every branch, so after each row it equals the number of rows processed
        ' and series.Item(i) always points at the bar just added.
        Dim i As Integer
        Dim j As Integer
        For Each row As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsprocesos.TblCategoriaRiesgo
            series.AddItem(row.valorRiesgoInherente)
            ' Level strings are compared exactly and case-sensitively; any other value leaves the
            ' bar with the series' yellow-green fill.
            If row.colorNivel = "rojo" Then
                series.Item(i).Appearance.FillStyle.MainColor = Drawing.Color.Red
                series.Item(i).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            ElseIf row.colorNivel = "amarillo" Then
                series.Item(i).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                series.Item(i).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1

            ElseIf row.colorNivel = "verde" Then
                series.Item(i).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                series.Item(i).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                i = i + 1
            Else
                i = i + 1
            End If

            Dim auxCategoria As String = ""
            Dim abreviatura As String
            Dim auxDesCat As String = row.descripcionCategoria
            Dim words As String() = Split(auxDesCat)

            ' A word is kept only if it is among the first four positions and has more than four
            ' characters, and only its first four characters are used. For example, "Riesgo de
            ' mercado local" gives " Ries merc loca". Empty entries from repeated spaces still use
            ' up positions.
            For j = 0 To words.Length - 1 Step 1
                If words(j) <> "" Then
                    If j < 4 Then
                        If words(j).Count() > 4 Then
                            abreviatura = words(j).Remove(4)
                            auxCategoria = auxCategoria & " " & abreviatura

                        End If
                    End If


                End If
            Next
            ' Axis items are added in the same order as bars, so label n sits under bar n.
            Chart1.PlotArea.XAxis.AddItem(auxCategoria)
        Next
    
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Auto positioning is off, so these fixed offset and rotation values alone place the
        ' slanted labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        ' The series is attached only after all its items and colors are set.
        Chart1.Series.Add(series)
    End Sub
End Class
