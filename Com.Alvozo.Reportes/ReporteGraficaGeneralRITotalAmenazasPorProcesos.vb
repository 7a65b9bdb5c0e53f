' Builds a Telerik report whose bar chart shows the total number of threats per study row for one
' company. When the chart asks for data, the NeedDataSource handler uses IdTipoProceso to pick a
' general or a per-process-type consolidated query, then adds one bar and one abbreviated axis
' label per returned row. IdEmpresa and IdTipoProceso must be set before the chart renders,
' because the handler reads them at that time.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaGeneralRITotalAmenazasPorProcesos
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    Private _idTipoProceso As Integer
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property
    ''' <summary>
    ''' Returns localized resource text rather than a fixed literal, so the wording follows the
    ''' current resource culture.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function

    ''' <summary>
    ''' Series and axis items are cleared first so that each data request starts from an empty chart
    ''' instead of adding to earlier bars.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim GuionMedio As String, Letras As String

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        ' The legend is positioned but hidden, so it does not show.
        Chart1.Legend.Visible = False

        'Crea una serie de aguas
        Dim aguas As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        aguas.Name = "Procesos"
        aguas.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        aguas.Appearance.FillStyle.MainColor = Color.LightBlue
        aguas.Appearance.FillStyle.SecondColor = Color.Blue
        aguas.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopLeft
        aguas.Appearance.TextAppearance.TextProperties.Color = Color.Black
        aguas.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim consolidadoRI As IConsolidadoRiesgoInherente = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente), IConsolidadoRiesgoInherente)

        Dim dsEstudio As DsEstudio

        ' Zero means no process type was chosen, so the company-wide consolidation is used.
        If (IdTipoProceso <> 0) Then
            dsEstudio = consolidadoRI.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(IdTipoProceso, IdEmpresa)
        Else
            dsEstudio = consolidadoRI.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(IdEmpresa)
        End If

        For Each Consolidado As DsEstudio.TblEstudioRow In dsEstudio.TblEstudio.Rows
            ' Each bar item and its axis label are added in the same row order, which keeps each
            ' label under its bar.
            aguas.AddItem(Consolidado.TotalAmenazas)
            GuionMedio = ""
            Letras = Consolidado.nombreEstudio
            Dim words As String() = Split(Letras, " ")

            ' Only the first four words are considered, and words of four characters or fewer are
            ' dropped; for example, "Gestion de Recursos Humanos" becomes " Gest Recu Huma", with
            ' a leading space.
            For i As Integer = 0 To words.Length - 1
                If (words(i) <> "" AndAlso i < 4) Then
                    If (words(i).Count > 4) Then
                        Dim Letra As String = words(i).Remove(4)
                        GuionMedio = GuionMedio + " " + Letra
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(GuionMedio)
        Next
        ' Automatic scaling is off, so the axis shows the added labels. They are placed at Y 20
        ' and rotated 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Default
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(aguas)

    End Sub
End Class
