' Fills the report's chart on demand with threat counts per area, split into four risk-level
' series. When the chart raises NeedDataSource, the handler reads the company's inherent-risk
' ranges to name four coloured series. It then queries residual-risk threat counts per area,
' filtered by macroprocess type when one is set. For each result row it adds one abbreviated axis
' label and one item to every series. IdEmpresa and IdTipoMacroproceso must be set before the
' chart renders, because the handler reads them only at that point.
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Charting.Layouts
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo

Partial Public Class ReporteGraficaPerfilRiesgoRRPorArea
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer
    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Returns the localized threat-count caption from the resource file; being Shared, it needs no
    ''' report instance.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    ''' <summary>
    ''' Returns the localized risk-level caption from the resource file.
    ''' </summary>
    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' Company whose risk ranges and threat counts the chart shows.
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
    ''' Zero means no macroprocess filter; see the branch in the data-source handler.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            _idTipoMacroproceso = value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Rebuilds the x-axis and all four series from fresh queries each time the chart asks for
    ''' data.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        'Obtener rangos
        Dim configuracion As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        ' The range table must hold at least four rows, or the Rows(0) to Rows(3) reads below
        ' throw. Row order decides naming: row 0 names the red series and row 3 the green one.
        Dim rangosDs As DsRiesgoInherente = configuracion.ConsultarRiesgoInherente(Me.IdEmpresa)
        'Generar series para establecer colores
        Dim serieMuyAltoRR, serieGravaRR, serieAltoRR, serieAceptableRR As New ChartSeries
        serieMuyAltoRR.Name = rangosDs.TblRiesgoInherente.Rows(0).Item("descripcion")
        serieMuyAltoRR.Type = CType(1, ChartSeriesType)
        serieMuyAltoRR.Appearance.FillStyle.MainColor = Color.Red
        serieMuyAltoRR.Appearance.FillStyle.SecondColor = Color.DarkRed
        serieGravaRR.Name = rangosDs.TblRiesgoInherente.Rows(1).Item("descripcion")
        serieGravaRR.Type = CType(1, ChartSeriesType)
        serieGravaRR.Appearance.FillStyle.MainColor = Color.Orange
        serieGravaRR.Appearance.FillStyle.SecondColor = Color.DarkOrange
        serieAltoRR.Name = rangosDs.TblRiesgoInherente.Rows(2).Item("descripcion")
        serieAltoRR.Type = CType(1, ChartSeriesType)
        serieAltoRR.Appearance.FillStyle.MainColor = Color.Yellow
        serieAltoRR.Appearance.FillStyle.SecondColor = Color.Yellow
        serieAceptableRR.Name = rangosDs.TblRiesgoInherente.Rows(3).Item("descripcion")
        serieAceptableRR.Type = CType(1, ChartSeriesType)
        serieAceptableRR.Appearance.FillStyle.MainColor = Color.Green
        serieAceptableRR.Appearance.FillStyle.SecondColor = Color.Green

        'Consultar datos
        Dim consolidadoRiesgoResidual As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim datos As DsRangoPeridaPerfil
        ' VB converts the integer to Boolean, so any nonzero id runs the filtered query and zero
        ' runs the company-wide one.
        If (Me.IdTipoMacroproceso) Then
            datos = consolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRPorTipoProcesoArea(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            datos = consolidadoRiesgoResidual.ConsultarAmenazasPorNivelRRArea(Me.IdEmpresa)
        End If

        ' Clearing first keeps repeated NeedDataSource events from appending duplicate labels and
        ' series.
        Chart1.PlotArea.XAxis.Clear()
        Chart1.Series.Clear()

        Dim x As Integer = 0
        Dim nuevoString As String
        Dim listadoAreas() As String

        For Each fila As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In datos.TblRangoPerdidaPerfil.Rows
            nuevoString = ""
            ' Only the first four words are kept, and only those longer than four characters, each
            ' cut to four. For example, "Gestion de Recursos Humanos" becomes " Gest Recu Huma",
            ' with a leading space. An area made only of short words gets an empty label.
            listadoAreas = Split(fila.nombreArea, " ")
            For b As Integer = 0 To listadoAreas.Length - 1
                If (listadoAreas(b) <> "" And b < 4 And listadoAreas(b).Count > 4) Then
                    Dim palabraCorta As String = listadoAreas(b).Remove(4)
                    nuevoString = nuevoString & " " & palabraCorta
                End If
            Next b
            Chart1.PlotArea.XAxis.AddItem(nuevoString)
            ' x counts the rows, so Items(x) is the item just added. Each series gets exactly one
            ' item per row, which keeps bars aligned with their axis labels.
            serieMuyAltoRR.AddItem(fila.totalAmenazasMuyAlto)
            serieMuyAltoRR.Items(x).Appearance.FillStyle.MainColor = Color.Red
            serieMuyAltoRR.Items(x).Appearance.FillStyle.SecondColor = Color.DarkRed
            serieGravaRR.AddItem(fila.totalAmenazasGrave)
            serieGravaRR(x).Appearance.FillStyle.MainColor = Color.Orange
            serieGravaRR(x).Appearance.FillStyle.SecondColor = Color.DarkOrange
            serieAltoRR.AddItem(fila.totalAmenazasAlto)
            serieAltoRR.Items(x).Appearance.FillStyle.MainColor = Color.Yellow
            serieAltoRR.Items(x).Appearance.FillStyle.SecondColor = Color.Yellow
            serieAceptableRR.AddItem(fila.totalAmenazasAceptable)
            serieAceptableRR.Items(x).Appearance.FillStyle.MainColor = Color.Green
            serieAceptableRR.Items(x).Appearance.FillStyle.SecondColor = Color.DarkGreen
            x = x + 1

        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        ' Automatic positioning is turned off so that the fixed Y offset and the 290-degree
        ' rotation below take effect.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' Series are attached only after they are filled, and the order of these calls sets their
        ' order in the chart.
        Chart1.Series.Add(serieMuyAltoRR)
        Chart1.Series.Add(serieGravaRR)
        Chart1.Series.Add(serieAltoRR)
        Chart1.Series.Add(serieAceptableRR)
    End Sub


End Class
