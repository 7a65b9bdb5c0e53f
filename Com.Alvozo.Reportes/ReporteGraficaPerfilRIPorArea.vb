' Draws a bar chart of inherent-risk threat counts per area for one company, with four series:
' very high, grave, high and acceptable. The caller sets IdEmpresa, and optionally IdTipoProceso,
' before the report renders. When the chart asks for data, the handler fetches a dataset through
' the service locator. It then turns each row into a shortened axis label plus one bar in every
' series, and attaches the series. Two shared functions return localized caption text.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaPerfilRIPorArea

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
    ''' A value of 0 runs the general per-area query. Any other value runs the query filtered by
    ''' that process type.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property
    ''' <summary>
    ''' Returns a localized resource string and reads no instance state.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas

    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo

    End Function

    Private _idTipoProceso As Integer

    Public Sub New()
        Me.InitializeComponent()


    End Sub
    ''' <summary>
    ''' Rebuilds the chart on every data request. Clearing the series and axis items first stops a
    ''' repeated render from piling up duplicate bars and labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight

        Chart1.Legend.Visible = False

        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"
        Dim texto As String
        Dim oConsolidado As IConsolidadoRiesgoInherente

        ' Each series gets exactly one item per dataset row, so bar positions line up with the
        ' axis labels added in the same loop pass.
        Dim muyAlto As New Telerik.Reporting.Charting.ChartSeries
        Dim grave As New Telerik.Reporting.Charting.ChartSeries
        Dim alto As New Telerik.Reporting.Charting.ChartSeries
        Dim aceptable As New Telerik.Reporting.Charting.ChartSeries

        muyAlto.Name = My.Resources.Idioma.MuyAlto
        muyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        muyAlto.Appearance.FillStyle.MainColor = Color.Red
        muyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        grave.Name = "Grave"
        grave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        grave.Appearance.FillStyle.MainColor = Color.Orange
        grave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        alto.Name = My.Resources.Idioma.Alto
        alto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        alto.Appearance.FillStyle.MainColor = Color.Yellow
        alto.Appearance.FillStyle.SecondColor = Color.Yellow

        aceptable.Name = My.Resources.Idioma.Aceptable
        aceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        aceptable.Appearance.FillStyle.MainColor = Color.Green
        aceptable.Appearance.FillStyle.SecondColor = Color.Green

        oConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim perfilRiesgo As LogicaNegocio.DsRangoPeridaPerfil

        If IdTipoProceso <> 0 Then
            perfilRiesgo = oConsolidado.ConsultarPerfilDeRiesgoInherentePorTipoProcesoPorArea(IdEmpresa, IdTipoProceso)
        Else
            perfilRiesgo = oConsolidado.ConsultarPerfilDeRiesgoInherenteGeneralPorArea(IdEmpresa)
        End If

        Dim filaTotales As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow
        Dim nombreArea As String
        Dim nAreaDivida As String
        ' indice counts the rows handled so far, which is also the position of the item just added
        ' to each series. It is used to recolor that item.
        Dim indice As Integer = 0
        Dim contador As Integer
        Dim palabras As String()
        For Each filaTotales In perfilRiesgo.TblRangoPerdidaPerfil.Rows
            nAreaDivida = ""
            nombreArea = filaTotales.nombreArea
            ' Only words at index 0 to 3 are considered, and only those longer than four
            ' characters, cut to their first four. Empty pieces from repeated spaces are skipped.
            ' For example, "Gestion de Recursos Humanos" gives " Gest Recu Huma" with a leading
            ' space, because "de" is too short. If no word qualifies, the label is empty.
            palabras = Split(nombreArea, " ")
            For contador = 0 To palabras.Length - 1
                If palabras(contador) <> "" Then
                    If contador < 4 Then
                        If palabras(contador).Count > 4 Then
                            texto = palabras(contador).Remove(4)
                            nAreaDivida &= " " & texto
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nAreaDivida)

            'Series enteras para totales
            muyAlto.AddItem(filaTotales.totalAmenazasMuyAlto)
            ' Colors are set on each item right after it is added. For acceptable items the second
            ' color is DarkGreen, while the series itself uses Green.
            muyAlto.Items(indice).Appearance.FillStyle.MainColor = Color.Red
            muyAlto.Items(indice).Appearance.FillStyle.SecondColor = Color.DarkRed
            grave.AddItem(filaTotales.totalAmenazasGrave)
            grave.Items(indice).Appearance.FillStyle.MainColor = Color.Orange
            grave.Items(indice).Appearance.FillStyle.SecondColor = Color.DarkOrange
            alto.AddItem(filaTotales.totalAmenazasAlto)
            alto.Items(indice).Appearance.FillStyle.MainColor = Color.Yellow
            alto.Items(indice).Appearance.FillStyle.SecondColor = Color.Yellow
            aceptable.AddItem(filaTotales.totalAmenazasAceptable)
            aceptable.Items(indice).Appearance.FillStyle.MainColor = Color.Green
            aceptable.Items(indice).Appearance.FillStyle.SecondColor = Color.DarkGreen
            indice += 1
        Next

        ' Automatic label placement is turned off. Labels sit at Y 20 and are rotated to 290
        ' degrees, so the shortened area names slant under the bars.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' The order of these Add calls sets the order of the series in the chart.
        Chart1.Series.Add(muyAlto)
        Chart1.Series.Add(grave)
        Chart1.Series.Add(alto)
        Chart1.Series.Add(aceptable)
    End Sub
End Class
