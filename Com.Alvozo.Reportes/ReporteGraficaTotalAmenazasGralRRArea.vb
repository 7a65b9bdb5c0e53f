' Partial report class whose chart draws total threats per organizational area for one company.
' When the chart asks for data, it gets the consolidated residual risk for `IdEmpresa` through the
' service locator. It then builds a single bar series with one bar per area row and a matching
' X-axis label shortened from the area name. `IdEmpresa` must be set before the report renders.
' The two shared functions return localized title texts from the resources.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaTotalAmenazasGralRRArea
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Company id passed to the residual risk query; it stays 0 until set.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Valor idEmpresa
    ''' </summary>
    ''' <value>Valor de la empresa</value>
    ''' <returns>Devuelve el valor de la empresa</returns>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Funcion que devuelve una cadena de caracteres con el titulo
    ''' </summary>
    ''' <returns>cadena de caracteres</returns>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    ''' <summary>
    ''' Funcion que devuelve una cadena de caracteres con el titulo
    ''' </summary>
    ''' <returns>cadena de caracteres</returns>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    ''' <summary>
    ''' Constructor publico de la clase sin parámetros
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Evento que carga las etiquetas de la gráfica
    ''' </summary>
    ''' <param name="sender">Evento que lanza la gráfica</param>
    ''' <param name="e">Evento que lanza la gráfica</param>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Runs on each data request, so existing series and axis items are cleared first to avoid
        ' duplicates.
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Me.Chart1.Legend.Visible = False
        Dim Serie As New Telerik.Reporting.Charting.ChartSeries()
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        'Valor de porcentaje
        Serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        Serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        Serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        Serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' The locator result is cast to `IConsolidadoRiesgoResidual`, so the registered service
        ' must implement that interface.
        Dim consolidadoRiesgoResidual As IConsolidadoRiesgoResidual = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)
        Dim totalAmeAreas As DsAreaOrganizacional = consolidadoRiesgoResidual.ConsultarConsolidadoRiesgoResidualGeneralPorArea(IdEmpresa)
        Dim datos As String
        Dim dato_array As String
        Dim datos_split() As String
        Dim etiqueta As String
        Dim cont_rep As Integer

        ' Each area row adds one bar and one axis label in the same order, which keeps bars
        ' aligned with their labels.
        For Each totalPorAreaRow As DsAreaOrganizacional.TblAreaOrganizacionalRow In totalAmeAreas.TblAreaOrganizacional
            Serie.AddItem(CDbl(totalPorAreaRow.TotalAmenazas))
            dato_array = ""
            datos = totalPorAreaRow.nombreArea
            ' Splitting on single spaces yields empty tokens for repeated spaces; these are
            ' skipped but still count toward the four-token limit.
            datos_split = Split(datos, " ")
            For cont_rep = 0 To datos_split.Length - 1
                If datos_split(cont_rep) <> "" Then
                    ' Only tokens 0 to 3 are used, and only words longer than four characters are
                    ' kept, cut to their first four. For example, "Gerencia de Recursos Humanos"
                    ' becomes " Gere Recu Huma", with a leading space. A name made only of short
                    ' words gives an empty label.
                    If cont_rep < 4 Then
                        If datos_split(cont_rep).Count() > 4 Then
                            etiqueta = datos_split(cont_rep).Remove(4)
                            dato_array = dato_array + " " + etiqueta
                        End If
                    End If
                End If
            Next
            Me.Chart1.PlotArea.XAxis.AddItem(dato_array)
        Next

        ' Automatic scaling is turned off so the axis keeps the labels added manually above.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Rotating the labels to 290 degrees and offsetting them by 20 lets the long abbreviated
        ' labels fit under narrow bars.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' The series is attached only after all its items are added.
        Me.Chart1.Series.Add(Serie)

    End Sub

End Class
