' Builds a bar chart for one company and risk category that sets each study row's porcentajePE
' against its porcentajeRR. IdEmpresa and IdCategoriaRiesgo must be set before Chart1 raises
' NeedDataSource, because the handler passes them to the consolidated residual risk service. The
' handler clears the chart and adds a porcentajePE series colored by band, with a shortened label
' per row. It then adds a porcentajeRR series drawn in one color.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.ComponentModel
Imports Telerik.Reporting.Charting
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Imaging


Imports Com.Alvozo.LogicaNegocio.Core
Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio
Imports Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow

Partial Public Class ReporteGraficaConsolidadoGralRRCategoriaProceso

    ''' <summary>
    ''' Backing field for IdEmpresa, passed as the first argument of the consolidated query.
    ''' </summary>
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
    ''' Backing field for IdCategoriaRiesgo, passed as the second argument of the consolidated
    ''' query.
    ''' </summary>
    Private _idCategoriaRiesgo As Integer
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

    ''' <summary>
    ''' Shared, so the localized ProteccionExistente text can be read without a report instance.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Rebuilds the whole chart each time Chart1 asks for data, calling the service once and
    ''' walking its TblRiesgoAmenazaEstudio table twice in the same order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Styles.AlignedPositions.TopRight

        Chart1.Legend.Visible = False


        '*********************************************
        'instanciar objetos para llenar datosoruce del reporte con barras
        Dim serie As New ChartSeries()
        'BARRAS
        With Chart1.Series
            ' Clearing series and axis items first keeps a repeated NeedDataSource from stacking
            ' duplicate bars and labels.
            .Clear()
        End With
        With Chart1.PlotArea.XAxis
            .Clear()
        End With
        serie.Type = ChartSeriesType.Bar

        serie.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Bottom

        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside


        Dim servicioConsolidado As IConsolidadoRiesgoResidual
        servicioConsolidado = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsMapaRiesgo As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(IdEmpresa, IdCategoriaRiesgo)

        ' Index of the item just added to serie; it advances only when one of the three bands
        ' below matches.
        Dim PE As Integer = 0

        For Each fila As TblRiesgoAmenazaEstudioRow In dsMapaRiesgo.TblRiesgoAmenazaEstudio
            serie.AddItem(fila.porcentajePE)
            ' Bands are tested in order, so 39.5 is red (first branch wins), 79.5 is yellow
            ' because it is under 80, and 80 is green. A value of 100.01 or more matches no branch
            ' and keeps the series defaults.
            If fila.porcentajePE < 40 Then
                'coloreo
                serie.Item(PE).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                'coloreo segundo plano
                serie.Item(PE).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                'colo texto
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                PE = PE + 1
            ElseIf 39 < fila.porcentajePE And fila.porcentajePE < 80 Then
                'coloreo
                serie.Item(PE).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                'coloreo segundo plano
                serie.Item(PE).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                'color texto
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

                PE = PE + 1
            ElseIf 79 < fila.porcentajePE And fila.porcentajePE < 100.01 Then
                'coloreo
                serie.Item(PE).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                'coloreo segundo plano
                serie.Item(PE).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                'color texto
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                PE = PE + 1
            End If
            ' The label keeps at most the first four words, each cut to its first four characters,
            ' and skips words of four characters or fewer. "Gestion de Seguridad Fisica" gives "
            ' Gest Segu Fisi". Empty pieces from double spaces are skipped but still count toward
            ' the four.
            Dim _Texto As String = ""
            Dim cad As String
            Dim nombre As String = fila.nombreEstudio
            Dim palabras() As String = Split(nombre, " ")
            For i As Integer = 0 To palabras.Length - 1

                If palabras(i) <> "" AndAlso i < 4 AndAlso palabras(i).Count > 4 Then
                    cad = palabras(i).Remove(4)
                    _Texto += " " & cad
                End If

            Next
            ' One axis item is added per row, in row order, so each label sits under that row's
            ' bars.
            Chart1.PlotArea.XAxis.AddItem(_Texto)
        Next

        Chart1.Series.Add(serie)


        ' The second series gets fixed colors for every bar, with no banding.
        Dim serie1 As New ChartSeries()
        serie1.Type = ChartSeriesType.Bar
        serie1.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        serie1.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        serie1.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.Bottom
        serie1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        serie1.Appearance.LabelAppearance.LabelLocation = Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        ' Same table and order as the first loop, so each porcentajeRR bar pairs with its
        ' porcentajePE bar.
        For Each fila1 As TblRiesgoAmenazaEstudioRow In dsMapaRiesgo.TblRiesgoAmenazaEstudio
            serie1.AddItem(fila1.porcentajeRR)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Styles.AlignedPositions.None


        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Automatic positioning is off, so this fixed offset places the labels rotated to 290
        ' degrees below the axis.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' Added after serie, so the porcentajeRR bars are the second series in the chart.
        Chart1.Series.Add(serie1)

    End Sub


End Class
