' Draws a bar chart that compares, for each row returned by the residual-risk consolidation
' service, an existing-protection percentage with a residual-risk percentage. The caller sets
' DatosConsulta before the report renders. When Chart1 asks for data, its handler passes that
' dataset to the service and builds a color-coded protection series and a plain residual series
' from the same rows in the same order. It labels each category on the X axis with a shortened
' threat description. Two shared functions return localized captions.
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing
Imports System.Data.SqlClient
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports System.Linq
Partial Public Class ReporteGraficaConsolidadoTipoProcesoRRAreaCategoriaAmenaza
    Inherits Telerik.Reporting.Report
#Region "Propiedades"

    ''' <summary>
    ''' Query parameters passed unchanged to the consolidation service when the chart requests its
    ''' data.
    ''' </summary>
    Private _datosConsulta As DsRiesgoAmenazaEstudio

    Public Property DatosConsulta() As DsRiesgoAmenazaEstudio
        Get
            Return _datosConsulta
        End Get
        Set(ByVal value As DsRiesgoAmenazaEstudio)
            _datosConsulta = value
        End Set
    End Property

#End Region
#Region "Constructores"
    ''' <summary>
    ''' Returns the localized existing-protection caption from the resource file.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
    End Function
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right
        Chart1.Legend.Visible = False
        Dim series As New ChartSeries()

        ' Clearing series and axis items first keeps a repeated data request from piling up bars
        ' or labels from an earlier run.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        series.Type = ChartSeriesType.Bar
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopLeft
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim descripcionAbreviada As String
        ' The service is looked up by key and cast to the residual-consolidation interface; its
        ' one result feeds both series and the axis labels.
        Dim consolidadoRiesgoServicio As ConsolidadoRiesgo.IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), ConsolidadoRiesgo.IConsolidadoRiesgoResidual)
        Dim consolidadoRiesgoPE As DsRiesgoAmenazaEstudio = consolidadoRiesgoServicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(DatosConsulta)

        ' Conteo is the position of the bar just added, used to reach it through series.Item for
        ' coloring; it advances only when one of the three ranges below matches.
        Dim Conteo As Integer = 0
        Dim descAbrev, nombre, palabras() As String
        Dim i As Integer

        'PROTECCION EXISTENTE
        For Each TblRiesgoAmenazaEstudioPE As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In consolidadoRiesgoPE.TblRiesgoAmenazaEstudio
            series.AddItem(TblRiesgoAmenazaEstudioPE.porcentajePE)
            ' For example, 35 is below 40 and is drawn red, 65 is between 40 and 79 and is yellow,
            ' and 90 is between 80 and 100 and is green.
            If TblRiesgoAmenazaEstudioPE.porcentajePE < 40 Then
                series.Item(Conteo).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                series.Item(Conteo).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Conteo = Conteo + 1
            ElseIf (TblRiesgoAmenazaEstudioPE.porcentajePE > 39 And TblRiesgoAmenazaEstudioPE.porcentajePE < 80) Then
                series.Item(Conteo).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                series.Item(Conteo).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Conteo = Conteo + 1
            ElseIf (TblRiesgoAmenazaEstudioPE.porcentajePE > 79 And TblRiesgoAmenazaEstudioPE.porcentajePE < 100.01) Then
                series.Item(Conteo).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                series.Item(Conteo).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Conteo = Conteo + 1
            End If

            ' acortar la descripcion de la amenaza
            descripcionAbreviada = ""
            nombre = TblRiesgoAmenazaEstudioPE.descripcionAmenaza
            palabras = Split(nombre, " ")
            ' Only the first four tokens count, including empty tokens left by repeated spaces.
            ' Words longer than four characters keep their first four characters, and shorter
            ' words are dropped, so "Robo de equipos informaticos" becomes " equi info" with a
            ' leading space.
            For i = 0 To palabras.Length - 1
                If palabras(i) <> "" AndAlso i < 4 Then
                    If palabras(i).Count > 4 Then
                        descAbrev = palabras(i).Remove(4)
                        descripcionAbreviada = descripcionAbreviada & " " & descAbrev
                    End If
                End If

            Next

            ' Adds one label per row, in row order, so each label sits under that row's pair of
            ' bars.
            Chart1.PlotArea.XAxis.AddItem(descripcionAbreviada.ToString)
        Next
        Chart1.Series.Add(series)

        'CREA SERIE DE NORMAL
        series = New ChartSeries()
        series.Type = ChartSeriesType.Bar

        ' Unlike the first series, every bar here shares this single fill.
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopLeft
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        'RIESGO RESIDUAL 
        For Each TblRiesgoAmenazaEstudioRR As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In consolidadoRiesgoPE.TblRiesgoAmenazaEstudio
            series.AddItem(TblRiesgoAmenazaEstudioRR.porcentajeRR)
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        ' Automatic label placement is switched off so that the fixed Y offset and the 290-degree
        ' rotation below take effect, slanting the long labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0F
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Visible
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(series)

    End Sub

End Class
