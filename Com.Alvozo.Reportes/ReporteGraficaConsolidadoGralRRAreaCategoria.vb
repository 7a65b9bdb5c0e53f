' Builds a Telerik bar chart that compares existing protection with residual risk per category for
' one company and area. The chart's NeedDataSource handler fetches rows from the residual-risk
' service using IdEmpresa and IdArea, so both properties must be set before the chart renders. The
' first series plots each row's protection percentage, colored by band, and the second plots its
' residual-risk percentage. Both series and the X-axis labels are filled from the same table in
' row order, so the three stay aligned by position.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaConsolidadoGralRRAreaCategoria

	Dim _idEmpresa As Integer
	Dim _idArea As Integer

	''' <summary>
	''' Shared, so the localized resource text can be read without a report instance.
	''' </summary>
	Public Shared Function PE() As String
		Return My.Resources.Idioma.ProteccionExistente
	End Function

	Public Shared Function Categoria() As String
		Return My.Resources.Idioma.Categorias
	End Function

#Region "Propiedades-Reporte"

	''' <summary>
	''' Obtiene o establece el identificador de la empresa.
	''' </summary>
	Public Property IdEmpresa() As Integer
		Get
			Return _idEmpresa
		End Get
		Set(ByVal value As Integer)
			_idEmpresa = value
		End Set
	End Property

	''' <summary>
	''' Obtiene o establece el identificador de la area.
	''' </summary>
	Public Property IdArea() As Integer
		Get
			Return _idArea
		End Get
		Set(ByVal value As Integer)
			_idArea = value
		End Set
	End Property
#End Region

	Sub New()
		' Llamada necesaria para el diseñador.
		InitializeComponent()

	End Sub

	Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

		Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
		Chart1.Legend.Visible = False

		Dim ChartSeries As New Telerik.Reporting.Charting.ChartSeries

		' Clearing series and axis items first keeps a repeated data request from stacking
		' duplicate bars and labels.
		Chart1.Series.Clear()
		Chart1.PlotArea.XAxis.Clear()

		ChartSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

		ChartSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
		ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
		ChartSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

		Dim servicio As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
		Dim lista As DsRiesgoAmenazaEstudio = servicio.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(IdEmpresa, IdArea)
		' Index of the chart item just added, used to color that bar; it advances only when one of
		' the three bands below matches.
		Dim contador As Integer = 0
		For Each Fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In lista.TblRiesgoAmenazaEstudio
			ChartSeries.AddItem(Fila.porcentajePE)
			' Tests run in order, so a later lower bound only matters for values the earlier tests
			' let through. For example, 55 fails the first test and is colored yellow, and 85 is
			' colored green.
			If Fila.porcentajePE < 40 Then
				ChartSeries(contador).Appearance.FillStyle.MainColor = Color.Red
				ChartSeries(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
				ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
				contador = contador + 1
			ElseIf Fila.porcentajePE > 39 And Fila.porcentajePE < 80 Then

				ChartSeries(contador).Appearance.FillStyle.MainColor = Color.Yellow
				ChartSeries(contador).Appearance.FillStyle.SecondColor = Color.Gold
				ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
				contador = contador + 1
			ElseIf Fila.porcentajePE > 79 And Fila.porcentajePE < 100.01 Then

				ChartSeries(contador).Appearance.FillStyle.MainColor = Color.LightGreen
				ChartSeries(contador).Appearance.FillStyle.SecondColor = Color.Green
				ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
				contador = contador + 1
			End If
			' Builds a short label from the first four space-separated positions. Each word longer
			' than four characters is cut to its first four, and shorter words are dropped. For
			' example, "Seguridad de las instalaciones físicas" becomes " Segu inst", with a
			' leading space.
			Dim nuevacategoria As String = ""
			Dim cadena As String
			Dim valor As String = Fila.descripcionCategoria
			Dim valores() As String = Split(valor, " ")
			Dim contador2 As Integer
			For contador2 = 0 To (valores.Length - 1)
				' Empty entries from repeated spaces are skipped but still use up one of the four
				' positions.
				If (valores(contador2) <> "") Then
					If contador2 < 4 Then
						If valores(contador2).Count > 4 Then
							cadena = valores(contador2).Remove(4)
							nuevacategoria = nuevacategoria & " " & cadena
						End If
					End If
				End If
			Next
			' One axis label per row, matching the bar added for the same row.
			Chart1.PlotArea.XAxis.AddItem(nuevacategoria)

		Next

		Chart1.Series.Add(ChartSeries)

		' The first series is already in Chart1.Series, so reusing the variable here does not
		' remove it.
		ChartSeries = New Telerik.Reporting.Charting.ChartSeries

		ChartSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

		ChartSeries.Appearance.FillStyle.MainColor = Color.Snow
		ChartSeries.Appearance.FillStyle.SecondColor = Color.AliceBlue
		ChartSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
		ChartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
		ChartSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

		' Same rows in the same order, so each residual-risk bar sits beside its protection bar
		' and label.
		For Each Fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In lista.TblRiesgoAmenazaEstudio
			ChartSeries.AddItem(Fila.porcentajeRR)
		Next

		Chart1.PlotArea.XAxis.AutoScale = False
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
		' A fixed offset and a 290-degree rotation slant the short labels below the axis.
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
		Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
		Chart1.PlotArea.XAxis.AutoScale = False
		Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
		Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
		Chart1.Series.Add(ChartSeries)
	End Sub
End Class
