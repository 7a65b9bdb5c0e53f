' Builds a stacked bar chart of protection and residual risk per category for one company and
' study. When the report asks the chart for data, the handler clears the chart and fetches rows
' from the residual-risk consolidation service using IdEmpresa and IdEstudio. It then adds two
' stacked series in row order: the existing-protection percentage, coloured by range, and the
' residual-risk percentage. Each row also adds one shortened category label to the X axis, so bars
' and labels line up by index. Both ids must be set before the chart requests its data.
Imports System.Drawing
Imports Telerik.Reporting.Charting.Styles
Partial Public Class ReporteGraficaConsolidadoGralRRProcesoCategoria

    ''' <summary>
    ''' Company id passed to the consolidation query; it stays 0 unless IdEmpresa is set.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the localized text for existing protection from the Idioma resources; being shared,
    ''' it needs no report instance.
    ''' </summary>
    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Sub New()
        MyBase.New()
        'This call is required by the Telerik report designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs whenever the chart needs data and rebuilds both series and the axis labels from a fresh
    ''' query result.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        'STACKED BAR
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        'SERIES 1
        Dim ser1 As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items first keeps a repeated data request from adding duplicate
        ' bars or labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ser1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        ser1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ser1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ser1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        Dim consolidadoRiesgo As Alvozo.LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        consolidadoRiesgo = LogicaNegocio.LocalizadorServicios.ObtenerServicio(Alvozo.LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim ds As LogicaNegocio.DsRiesgoAmenazaEstudio
        ds = consolidadoRiesgo.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(IdEmpresa, IdEstudio)
        Dim str As String
        ' Index of the next ser1 item to colour; it advances only when one of the colour branches
        ' matches.
        Dim cont As Integer = 0
        Dim a As Integer
        Dim val As String
        Dim porcion() As String
        For Each i As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            ser1.AddItem(CDbl(i.porcentajePE))
            ' The ranges overlap at their edges and the first matching branch wins, so 39.5 is
            ' red, 79.5 is yellow and 100 is green.
            If CDbl(i.porcentajePE) < 40.0 Then
                ser1.Item(cont).Appearance.FillStyle.MainColor = Color.Red
                ser1.Item(cont).Appearance.FillStyle.SecondColor = Color.DarkRed
                ser1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1
            ElseIf (CDbl(i.porcentajePE) > 39.0 And CDbl(i.porcentajePE) < 80.0) Then
                ser1.Item(cont).Appearance.FillStyle.MainColor = Color.Yellow
                ser1.Item(cont).Appearance.FillStyle.SecondColor = Color.Gold
                ser1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1
            ElseIf (CDbl(i.porcentajePE) > 79.0 And CDbl(i.porcentajePE) < 100.01) Then
                ser1.Item(cont).Appearance.FillStyle.MainColor = Color.LightGreen
                ser1.Item(cont).Appearance.FillStyle.SecondColor = Color.Green
                ser1.Appearance.TextAppearance.TextProperties.Color = Color.Black
                cont = cont + 1
            End If
            ' Builds the label from the category description: each of the first four words longer
            ' than four characters is cut to its first four letters, while shorter words and empty
            ' pieces from repeated spaces are dropped. For example "Seguridad de la Informacion"
            ' gives " Segu Info", with a leading space.
            str = ""
            val = CStr(i.descripcionCategoria)
            porcion = Split(val, " ")
            For a = 0 To porcion.Length - 1
                If porcion(a) <> "" Then
                    If (a < 4 AndAlso porcion(a).Count > 4) Then
                        Dim abreviatura As String = porcion(a).Remove(4)
                        str = str + " " + abreviatura
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(str)
        Next
        Chart1.Series.Add(ser1)
        'SERIES 2
        Dim ser2 As New Telerik.Reporting.Charting.ChartSeries
        ser2.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        ser2.Appearance.FillStyle.MainColor = Color.Snow
        ser2.Appearance.FillStyle.SecondColor = Color.AliceBlue
        ser2.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ser2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ser2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside
        ' Adds the residual-risk percentage for each row in the same order, so each value stacks
        ' on the matching protection bar.
        For Each i As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In ds.TblRiesgoAmenazaEstudio
            ser2.AddItem(CDbl(i.porcentajeRR))
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        ' With automatic placement off, the fixed offset of 20 and the 290-degree rotation below
        ' place the slanted category labels.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = 1
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' Added after ser1, so its values sit on top of the protection values in each bar.
        Chart1.Series.Add(ser2)
    End Sub
End Class
