''' <summary>
''' Draws a bar chart of inherent-risk values, one bar per row, for the category, area and process
''' type set on the instance. Those three properties must be set before the chart raises
''' NeedDataSource, because the handler reads them to choose and filter the query. A process type of
''' zero selects the general consolidation; any other value filters by that type. Each bar takes its
''' fill from the row's level colour, and each x-axis label is a short form built from the row's
''' threat description.
''' </summary>
Public Class ReporteGraficaConsolidadoGeneralRIPorAreasYCategoriasYAmenazas
    Private _idCategoria As Integer
    Private _idArea As Integer
    Private _idTipoProceso As Integer

    ''' <summary>
    ''' Returns text from the localized resource set, so the label follows the resource culture.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function

    Public Property IdCategoria() As Integer
        Get
            Return _idCategoria
        End Get
        Set(ByVal value As Integer)
            _idCategoria = value
        End Set
    End Property

    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    ''' <summary>
    ''' Zero is a sentinel meaning "all process types", not a real identifier.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Series and axis items are cleared first, so a repeated data request starts empty instead
        ' of stacking bars and labels from an earlier call.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        With (Chart1)
            Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
            Me.Chart1.Legend.Visible = False

            Dim serie As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
            serie.Name = "Amenazas"
            serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
            ' These fills stay on any bar whose level colour is not one of the three recognised
            ' values.
            serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
            serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
            serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
            serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
            serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

            Dim consolidadoRI As Com.Alvozo.LogicaNegocio.IConsolidadoRiesgoInherente = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoInherente)

            Dim dsConsulta As LogicaNegocio.DsEstudioAmenaza

            If IdTipoProceso = 0 Then
                dsConsulta = consolidadoRI.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoriaYAmenazas(IdCategoria, IdArea)
            Else
                dsConsulta = consolidadoRI.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoriaYAmenazas(IdCategoria, IdArea, IdTipoProceso)
            End If

            Dim aux As String
            Dim auxArr() As String
            Dim result As String
            Dim j, i As Integer

            j = 0
            ' Bars and axis labels are both added once per row in this loop, so label n always
            ' sits under bar n, in the order the service returns the rows.
            For Each row As LogicaNegocio.DsEstudioAmenaza.TblEstudioAmenazaRow In dsConsulta.TblEstudioAmenaza.Rows
                serie.AddItem(row.valorRiesgoInherente)

                If row.colorNivel = "rojo" Then
                    serie.Item(j).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                    serie.Item(j).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                    serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                    ' serie.Item(j) must be the bar added just above. j advances once per row,
                    ' whatever its colour, so it stays in step with the rows.
                    j = j + 1
                ElseIf row.colorNivel = "amarillo" Then
                    serie.Item(j).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                    serie.Item(j).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                    serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                    j = j + 1
                ElseIf row.colorNivel = "verde" Then
                    serie.Item(j).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                    serie.Item(j).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                    serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                    j = j + 1
                Else
                    j = j + 1
                End If

                ' The label keeps only words at token positions 0 to 3 that are longer than four
                ' characters, each cut to four and prefixed with a space. For example, "Falla de
                ' suministro electrico" gives " Fall sumi elec": "de" is dropped as too short.
                ' Repeated spaces yield empty tokens that still use up positions. If no word
                ' qualifies, the label is an empty string.
                result = ""
                aux = row.descripcionAmenaza
                auxArr = Split(aux, " ")

                For i = 0 To auxArr.Length - 1
                    If auxArr(i) <> "" Then
                        ' Count here is the character count of the string.
                        If i < 4 AndAlso auxArr(i).Count > 4 Then
                            aux = auxArr(i).Remove(4)
                            result = result & " " & aux
                        End If
                    End If
                Next

                Chart1.PlotArea.XAxis.AddItem(result)
            Next row

            ' Auto-scaling is off so the axis shows the labels added above instead of generated
            ' ticks.
            .PlotArea.XAxis.AutoScale = False
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
            .PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
            ' The labels are rotated to 290 degrees and offset by Y so that the long labels do not
            ' overlap.
            .PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
            .PlotArea.XAxis.AutoScale = False
            .PlotArea.XAxis.Visible = 1
            .PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

            ' The series is attached only after all its items and colours are set.
            Chart1.Series.Add(serie)

        End With
    End Sub
End Class
