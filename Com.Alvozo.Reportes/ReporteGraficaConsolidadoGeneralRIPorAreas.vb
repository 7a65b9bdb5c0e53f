' Builds a bar chart of inherent-risk values per organizational area when the report's chart asks
' for data. Rows come from a service obtained through LocalizadorServicios. IdTipoProceso chooses
' between a per-process-type query and the general query, and IdEmpresa is passed to both, so set
' both before rendering. Each row becomes one bar, colored by its level, and one abbreviated
' X-axis label.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorAreas
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Returns the localized resource string for the current UI culture.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    Public Property IdEmpresa As Integer
    Public Property IdTipoProceso As Integer

    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim Series As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and axis items first keeps a repeated data request from duplicating
        ' bars or labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        Series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        Series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
 
        Dim proxyRI As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim DSArea As DsAreaOrganizacional
        ' For an Integer, Nothing equals 0, so a zero IdTipoProceso falls through to the general
        ' consolidated query.
        If (IdTipoProceso <> Nothing) Then
            DSArea = proxyRI.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorArea(IdTipoProceso, IdEmpresa)
        Else
            DSArea = proxyRI.ConsultarConsolidadoGeneralDeRiesgoInherentePorArea(IdEmpresa)
        End If

        Dim strArea As String
        ' m advances once per row, whatever its level, so Series(m) is the item just added.
        Dim m As Integer = 0
        For Each dr As DsAreaOrganizacional.TblAreaOrganizacionalRow In DSArea.TblAreaOrganizacional.Rows

            Series.AddItem(dr.valorRiesgoInherente)
            If dr.colorNivel = "rojo" Then
                Series(m).Appearance.FillStyle.MainColor = Drawing.Color.Red
                Series(m).Appearance.FillStyle.SecondColor = Drawing.Color.DarkRed
                Series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                m = m + 1
            ElseIf dr.colorNivel = "amarillo" Then
                Series(m).Appearance.FillStyle.MainColor = Drawing.Color.Yellow
                Series(m).Appearance.FillStyle.SecondColor = Drawing.Color.Gold
                Series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                m = m + 1
            ElseIf dr.colorNivel = "verde" Then
                Series(m).Appearance.FillStyle.MainColor = Drawing.Color.LightGreen
                Series(m).Appearance.FillStyle.SecondColor = Drawing.Color.Green
                Series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
                m = m + 1
            Else
                m = m + 1
            End If

            Dim j As Integer
            Dim areaOrg As String

            areaOrg = ""
            Dim nombreArea As String = dr.nombreArea
            ' Split without a delimiter splits on spaces, so double spaces yield empty strings,
            ' which are skipped below.
            Dim sPalabras = Split(nombreArea)
            For j = 0 To sPalabras.Length - 1
                If sPalabras(j) <> "" Then
                    ' Only words longer than four characters are kept, cut to four characters, and
                    ' only while the token index is below 4. "Gerencia de Recursos Humanos" gives
                    ' " Gere Recu Huma". A name with no long words gives an empty label.
                    If System.Linq.Enumerable.Count(sPalabras(j)) > 4 Then
                        If j < 4 Then
                            strArea = sPalabras(j).Remove(4)
                            areaOrg = areaOrg & " " & strArea

                        End If
                    End If
                End If
            Next
            ' One label is added per row, in the same order as the bars, which keeps labels
            ' aligned with their bars.
            Chart1.PlotArea.XAxis.AddItem(areaOrg)
        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black
        ' The series is attached only after all items and colors are set.
        Chart1.Series.Add(Series)

    End Sub
End Class
