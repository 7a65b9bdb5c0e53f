' Renders a Telerik bar chart that compares, for each organizational area of one audit plan, the
' existing-protection percentage with residual risk. When the chart raises NeedDataSource, the
' handler fetches a typed dataset from the audit service using IdPlanAuditoria, so that property
' must be set before the report renders. The handler walks the area rows twice. The first pass
' builds a color-banded protection series and the shortened axis labels, and the second builds a
' uniformly filled risk series, so bars and labels follow row order.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting.Styles

Partial Public Class ReporteGraficaCumplControlPorArea
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me._idEmpresa = value
        End Set
    End Property

    Private _idPlanAuditoria As Integer
    ''' <summary>
    ''' Passed to the audit service when the chart requests data, so its value at render time
    ''' selects which plan's areas are charted.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Get
            Return Me._idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            Me._idPlanAuditoria = value
        End Set
    End Property

    Public Sub New()

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Return localized labels from the Idioma resources, so the text follows the resource culture
    ''' in effect.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreasOrganizacionales
    End Function
    ''' <summary>
    ''' Rebuilds the chart from scratch on each data request: the legend is hidden, and existing
    ''' series and axis items are cleared so repeated requests don't stack duplicate bars or labels.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim serieProcEx As New Telerik.Reporting.Charting.ChartSeries()
        Dim seriePorcRiesg As New Telerik.Reporting.Charting.ChartSeries()

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serieProcEx.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serieProcEx.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieProcEx.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieProcEx.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim servicio As LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.AuditoriaSGR)
        Dim dsCumplimiento As LogicaNegocio.DsEstudioArea = servicio.ConsultarPorcentajeCumplimientoControlesPorAreas(IdPlanAuditoria)

        ' u indexes the item just added to the protection series, and it advances only when one of
        ' the three bands below matches.
        Dim u As Integer = 0
        Dim i As Integer
        Dim palabras() As String
        Dim palabra As String
        Dim nombre As String
        For Each unEstudioArea As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In dsCumplimiento.TblEstudioArea
            serieProcEx.AddItem(unEstudioArea.proteccionExistenteMonitoreo)
            ' Bands are: below 40 red, above 39 and below 80 yellow, above 79 and below 100.01
            ' green. For example, 55 gets yellow/gold and 85 gets light green/green.
            If (unEstudioArea.proteccionExistenteMonitoreo < 40) Then
                serieProcEx.Item(u).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serieProcEx.Item(u).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serieProcEx.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                u += 1
            ElseIf ((unEstudioArea.proteccionExistenteMonitoreo > 39) And (unEstudioArea.proteccionExistenteMonitoreo < 80)) Then
                serieProcEx.Item(u).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serieProcEx.Item(u).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serieProcEx.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                u += 1
            ElseIf ((unEstudioArea.proteccionExistenteMonitoreo > 79) And (unEstudioArea.proteccionExistenteMonitoreo < 100.01)) Then
                serieProcEx.Item(u).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serieProcEx.Item(u).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serieProcEx.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                u += 1
            End If

            ' Builds a short axis label from the first four space-separated positions, where empty
            ' entries from doubled spaces still count. Only words longer than four characters are
            ' kept, each cut to its first four characters and preceded by a space. For example,
            ' "Gestion de Recursos Humanos" yields " Gest Recu Huma", and a name with no long word
            ' gives an empty label.
            nombre = ""
            palabras = Split(unEstudioArea.nombreArea, " ")
            For i = 0 To palabras.Length - 1
                If palabras(i) <> "" Then
                    If i < 4 Then
                        If palabras(i).Count > 4 Then
                            palabra = palabras(i).Remove(4)
                            nombre = nombre + " " + palabra
                        End If
                    End If
                End If
            Next

            ' Adding the label inside the same loop keeps label i aligned with bar i of the
            ' protection series.
            Chart1.PlotArea.XAxis.AddItem(nombre)
        Next

        Chart1.Series.Add(serieProcEx)

        seriePorcRiesg.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriePorcRiesg.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        seriePorcRiesg.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue

        seriePorcRiesg.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        seriePorcRiesg.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        seriePorcRiesg.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        ' A second pass over the same rows, in the same order, so each risk bar lines up with its
        ' area's protection bar; all risk bars share one fill.
        For Each unEstudioArea As LogicaNegocio.DsEstudioArea.TblEstudioAreaRow In dsCumplimiento.TblEstudioArea
            seriePorcRiesg.AddItem(unEstudioArea.riesgoResidualMonitoreo)
        Next

        ' Axis labels are positioned by hand: automatic positioning is off, the vertical offset is
        ' 20, and the labels are rotated to 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(seriePorcRiesg)

    End Sub


End Class
