' Builds a bar chart of total threats per risk category for one company when the report's chart
' asks for data. The NeedDataSource handler gets the consolidated residual-risk dataset for
' IdEmpresa from the service locator. It adds one bar per category row and one X-axis label per
' row, so IdEmpresa must be set before the chart renders. The shared functions return localized
' caption text.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Partial Public Class ReporteGraficaTotalAmenazasGralRRCategoria

#Region "Propiedades"

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

#End Region

#Region "Métodos"

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Chart1.Legend.Visible = False
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and axis items first means a repeated NeedDataSource call rebuilds
        ' the chart instead of adding to earlier bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim categoria As String 'categoria Riesgo
        Dim quitaBlanco As String 'remove
        Dim sql As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim consolidadoRis As DsCategoriaRiesgo = sql.ConsultarConsolidadoRiesgoResidualGeneralPorCategoria(IdEmpresa)
        Dim unidadNegocio As String 'decripcionCategoria
        Dim words As String()
        Dim i As Integer
        For Each row As DsCategoriaRiesgo.TblCategoriaRiesgoRow In consolidadoRis.TblCategoriaRiesgo
            ' Bars and axis labels are matched by position, so each row must add exactly one of
            ' each, in the same order.
            serie.AddItem(CType(row.TotalAmenazas, Double))
            categoria = ""
            unidadNegocio = row.descripcionCategoria
            ' Splitting on a single space leaves empty entries where spaces repeat; those are
            ' skipped but still use up an index. For example, "Seguridad de la Informacion"
            ' becomes " Segu Info": each word longer than four characters is cut to its first
            ' four, and shorter words are dropped.
            words = Split(unidadNegocio, " ")
            For i = 0 To words.Length - 1
                If words(i) <> "" Then

                    ' Only the first four positions count, so later words never reach the label.
                    If i < 4 Then
                        If words(i).Count > 4 Then
                            quitaBlanco = words(i).Remove(4)
                            categoria = categoria & " " & quitaBlanco
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(categoria)
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are drawn at a 290-degree angle, offset 20 on Y, so several abbreviated words fit
        ' under each bar.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Visible
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serie)


    End Sub

End Class
