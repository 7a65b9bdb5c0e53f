' Builds a bar chart report of threat totals per study, taken from the consolidated inherent-risk
' data for one risk category. When the chart asks for data, the code picks one of two service
' queries based on IdTipoProceso. It then adds one bar per study row and a matching shortened
' study name on the X axis. Both properties must be set before the chart requests its data.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaGeneralRITotalAmenazasPorCategoriasYProcesos
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' These are read only inside the data handler, so changes made after the chart has loaded have
    ''' no effect until it asks for data again.
    ''' </summary>
    Public Property IdCategoriaRiesgo As Integer
    Public Property IdTipoProceso As Integer

    ''' <summary>
    ''' Returns localized resource text for the threat-count caption, so the wording follows the
    ''' current resource culture.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    Public Sub New()
        InitializeComponent()

    End Sub


    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource
        ' Clears earlier series and axis items so that a repeated data request rebuilds the chart
        ' instead of appending to it.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'Posicion de la leyenda, abajo a la derecha
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        'Oculta leyenda
        Chart1.Legend.Visible = False

        'Esquema de colores de barras Azul claro a Azul
        Dim serie As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        serie.Name = "Estudios"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        Dim numeroPalabras As Integer

        Dim nombreAmenaza As String = ""
        Dim nombrePorAmenaza() As String
        Dim valorInicial As String
        Dim valorInicadoFinal As String

        Dim consolidadoRiesgoInherente As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim consulta As DsEstudio


        ' For an Integer, Nothing compares as 0, so any nonzero process type uses the per-type
        ' query and 0 falls back to the general query.
        If IdTipoProceso <> Nothing Then
            consulta = consolidadoRiesgoInherente.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoriaYProceso(IdCategoriaRiesgo, IdTipoProceso)
        Else
            consulta = consolidadoRiesgoInherente.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoriaYProceso(IdCategoriaRiesgo)
        End If


        For Each estudio As DsEstudio.TblEstudioRow In consulta.TblEstudio.Rows

            ' Each row adds one bar here and one axis label below, which keeps bars and labels
            ' paired by position.
            serie.AddItem(estudio.TotalAmenazas)
            nombreAmenaza = ""

            valorInicial = estudio.nombreEstudio
            nombrePorAmenaza = Split(valorInicial, " ")

            ' Only the first four split positions count, and empty tokens from double spaces use
            ' up a position. Words longer than four characters are cut to four, and shorter words
            ' are dropped. For example, "Gestion de Riesgos Operativos Financieros" becomes " Gest
            ' Ries Oper", with a leading space.
            For numeroPalabras = 0 To nombrePorAmenaza.Length - 1

                If nombrePorAmenaza(numeroPalabras) <> "" Then
                    If (numeroPalabras < 4) Then
                        If nombrePorAmenaza(numeroPalabras).Count > 4 Then
                            valorInicadoFinal = nombrePorAmenaza(numeroPalabras).Remove(4)
                            nombreAmenaza = nombreAmenaza & " " & valorInicadoFinal
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(nombreAmenaza)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Turns the axis labels 290 degrees so the shortened names fit under narrow bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached only after all its items have been added.
        Me.Chart1.Series.Add(serie)

    End Sub

End Class
