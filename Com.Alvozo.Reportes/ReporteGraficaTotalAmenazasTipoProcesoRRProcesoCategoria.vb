' Builds a bar chart of threat totals per risk category for a Telerik report. The caller sets
' DatosConsulta before rendering. When the chart asks for data, the handler passes that dataset to
' the residual-risk consolidation service. Each returned row adds one bar and one shortened
' category label. Two shared functions expose localized captions from the Idioma resources.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo


Partial Public Class ReporteGraficaTotalAmenazasTipoProcesoRRProcesoCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Filter dataset supplied by the caller and forwarded unchanged to the consolidation query; it
    ''' must be set before the chart requests data.
    ''' </summary>
    Private _datosConsulta As DsRiesgoAmenazaEstudio

    Public Property DatosConsulta() As DsRiesgoAmenazaEstudio
        Get
            Return Me._datosConsulta
        End Get
        Set(ByVal value As DsRiesgoAmenazaEstudio)
            Me._datosConsulta = value
        End Set
    End Property


    ''' <summary>
    ''' Shared, so it needs no report instance; returns the localized threat-count caption.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Dim numeroAmenazas As String = My.Resources.Idioma.NumeroAmenazas
        Return numeroAmenazas
    End Function


    ''' <summary>
    ''' Returns the localized categories caption, despite the local variable's name.
    ''' </summary>
    Public Shared Function Categoria() As String
        Dim numeroAmenazas As String = My.Resources.Idioma.Categorias
        Return numeroAmenazas
    End Function
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items first means the chart holds only what this pass adds, so
        ' a repeated data request cannot leave duplicate bars.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim objAdministrarConsolidado As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)
        Dim consolidadoRiesgoResidual As DsRiesgoAmenazaEstudio = objAdministrarConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(DatosConsulta)
        Dim arreglo_nombre_categoria() As String
        Dim cadena As String
        Dim nombreCategoria As String
        ' Bars and axis labels are added in the same row order, so bar n lines up with label n.
        For Each _consolidadoRiesgoResidual As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In consolidadoRiesgoResidual.TblRiesgoAmenazaEstudio
            serie.AddItem(CDbl(_consolidadoRiesgoResidual.TotalAmenazas))
            nombreCategoria = ""
            cadena = _consolidadoRiesgoResidual.descripcionCategoria
            ' Split with no separator breaks the name on spaces; consecutive spaces yield empty
            ' entries, which are skipped but still advance i.
            arreglo_nombre_categoria = Split(cadena)
            For i As Integer = 0 To arreglo_nombre_categoria.Length - 1
                If arreglo_nombre_categoria(i) = "" Then Continue For
                ' Only the first four positions are used, and only words longer than four
                ' characters, cut to four. For example, "Seguridad de la Informacion" becomes "
                ' Segu Info", with a leading space.
                If i < 4 Then
                    If arreglo_nombre_categoria(i).Count > 4 Then
                        nombreCategoria = nombreCategoria & " " & arreglo_nombre_categoria(i).Remove(4)
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(nombreCategoria)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' With automatic placement off, labels sit at a fixed Y offset of 20 and are rotated 290
        ' degrees so abbreviated names fit.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' The series is attached only after all its items have been added.
        Chart1.Series.Add(serie)
    End Sub
End Class
