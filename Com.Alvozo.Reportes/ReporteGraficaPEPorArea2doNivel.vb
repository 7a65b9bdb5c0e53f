' Draws a Telerik bar chart that compares two percentages, porcentajePE and porcentajeRR, for each
' row returned for one area and one BCP monitoring. Callers set IdArea, IdMonitoreoBcp and
' IdPagina before rendering, and setting IdPagina also copies its value into the report parameter
' of the same name. When the chart raises NeedDataSource, the handler asks the monitoring service
' for rows and builds a colour-banded PE series with shortened axis labels, then queries again for
' the RR series. IdPagina 1 reads activities and 2 reads categories; any other value leaves only
' an empty RR series. The shared functions return localized caption text.
Imports System.ComponentModel
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReporteGraficaPEPorArea2doNivel
    Inherits Telerik.Reporting.Report
    Private _idArea As Integer

	Public Property IdArea() As Integer
		Get
			Return _idArea
		End Get
		Set(ByVal value As Integer)
			_idArea = value
		End Set
	End Property

    Private _idMonitoreoBcp As Integer

	Public Property IdMonitoreoBcp() As Integer
		Get
            Return _idMonitoreoBcp
		End Get
		Set(ByVal value As Integer)
            _idMonitoreoBcp = value
		End Set
	End Property

    Private _idPagina As Integer

    Public Property IdPagina() As Integer
        Get
            Return _idPagina
        End Get
        Set(ByVal value As Integer)
            ' Pushes the value into the report parameter before storing it, so after each
            ' assignment the field and the "IdPagina" parameter hold the same number.
            InicializarPagina(value)
            _idPagina = value
        End Set
    End Property

    Protected Sub InicializarPagina(ByVal IdPagina As Integer)
        ' Relies on the report defining a parameter named "IdPagina"; the indexer looks it up by
        ' that name.
        Me.ReportParameters("IdPagina").Value = IdPagina
    End Sub

    Public Sub New()
        ' This call is required by the report designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Page 1 yields the activity caption and every other number yields the categories caption.
    ''' String.Format with a single argument still processes brace placeholders in the resource
    ''' text.
    ''' </summary>
    Public Shared Function Area(ByVal IdPagina As Integer) As String
        Try
            If IdPagina = 1 Then
                Return String.Format(My.Resources.Idioma.Actividad)
            Else
                Return String.Format(My.Resources.Idioma.Categorias)
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Localized caption for the compliance percentage, read from the same resource set as Area.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    ''' <summary>
    ''' Rebuilds both series on each request, so what is drawn depends on IdPagina, IdArea and
    ''' IdMonitoreoBcp as set at render time.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        CType(Chart1.Legend, Telerik.Reporting.Charting.ExtendedLabel).Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ' The legend is positioned and then hidden, so neither series shows a legend entry.
        CType(Chart1.Legend, Telerik.Reporting.Charting.ChartBaseLabel).Visible = False
        Dim serieActividades As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing series and axis items keeps a repeated NeedDataSource call from adding bars and
        ' labels to those of an earlier render.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        serieActividades.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieActividades.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieActividades.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        ' One service instance serves both the PE and the RR queries below.
        Dim ProteccionPE As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        ' Index of the bar just added, used to colour it; it advances only inside a matching
        ' colour band.
        Dim IndiceBCP As Integer = 0
        Dim IndiceAxis As Integer = 0
        If Me.IdPagina = 1 Then
            Dim datasetTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp = ProteccionPE.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
            For Each filaTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datasetTemp.TblAreaMonitoreoBcp
                serieActividades.AddItem(CDbl(filaTemp.porcentajePE))
                ' Bands by porcentajePE: below 40 red, then below 80 yellow, then below 100.01
                ' green. For example, 65 fails the first test and passes 39 < 65 < 80, so it is
                ' yellow. A value of 39.5 is red because the first test catches it, and 80 is
                ' green.
                If CDbl(filaTemp.porcentajePE) < 40 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.Red
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1
                ElseIf 39 < CDbl(filaTemp.porcentajePE) And CDbl(filaTemp.porcentajePE) < 80 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.Yellow
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.Gold
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1

                ElseIf 79 < CDbl(filaTemp.porcentajePE) And CDbl(filaTemp.porcentajePE) < 100.01 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.LightGreen
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.Green
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1
                End If
                ' Builds a short label: among the first four space-separated pieces, each word
                ' longer than four characters is cut to four and appended after a space. Shorter
                ' words are dropped entirely.
                Dim CadenaNombre As String = ""
                Dim CadenaEnTexto As String = filaTemp.nombreArea
                Dim CadenaNombreSeparada As String() = Split(CadenaEnTexto, " ")

                ' Empty pieces from repeated spaces still count toward the four positions. For
                ' example, "Gestion de Recursos Humanos" gives " Gest Recu Huma", because "de" is
                ' skipped.
                For j As Integer = 0 To (CadenaNombreSeparada.Length) - 1
                    Dim Nombre As String
                    If Not CadenaNombreSeparada(j) = "" Then

                        If j < 4 Then
                            ' Count here is the LINQ character count of the string, the same as
                            ' its length.
                            If CadenaNombreSeparada(j).Count > 4 Then
                                Nombre = CadenaNombreSeparada(j).Remove(4)
                                CadenaNombre = CadenaNombre & " " & Nombre
                            End If

                        End If
                    End If

                Next
                ' One axis label per row, so axis label i lines up with PE bar i.
                Me.Chart1.PlotArea.XAxis.AddItem(CadenaNombre)
            Next
            ' The PE series is added first, ahead of the RR series added at the end of the
            ' handler.
            Me.Chart1.Series.Add(serieActividades)
        ElseIf Me.IdPagina = 2 Then
            ' Same banding and labelling as page 1, but over categories, with labels taken from
            ' descripcionCategoria.
            Dim datasetTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp = ProteccionPE.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
            For Each filaTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datasetTemp.TblAreaMonitoreoBcp
                serieActividades.AddItem(CDbl(filaTemp.porcentajePE))
                If CDbl(filaTemp.porcentajePE) < 40 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.Red
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.DarkRed
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1
                ElseIf 39 < CDbl(filaTemp.porcentajePE) And CDbl(filaTemp.porcentajePE) < 80 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.Yellow
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.Gold
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1
                ElseIf 79 < CDbl(filaTemp.porcentajePE) And CDbl(filaTemp.porcentajePE) < 100.01 Then
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.MainColor = Color.LightGreen
                    serieActividades.Item(IndiceBCP).Appearance.FillStyle.SecondColor = Color.Green
                    serieActividades.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    IndiceBCP = IndiceBCP + 1
                End If
                Dim CadenaNombre As String = ""
                Dim CadenaEnTexto As String = filaTemp.descripcionCategoria
                Dim CadenaNombreSeparada As String() = Split(CadenaEnTexto, " ")

                For j As Integer = 0 To (CadenaNombreSeparada.Length) - 1
                    Dim Nombre As String
                    If Not CadenaNombreSeparada(j) = "" Then

                        If j < 4 Then
                            If CadenaNombreSeparada(j).Count > 4 Then
                                Nombre = CadenaNombreSeparada(j).Remove(4)
                                CadenaNombre = CadenaNombre & " " & Nombre
                            End If

                        End If
                    End If

                Next
                Me.Chart1.PlotArea.XAxis.AddItem(CadenaNombre)
            Next
            Me.Chart1.Series.Add(serieActividades)
        End If

        ' The RR series gets uniform colours with no per-bar banding.
        Dim serieRequerimientos As New Telerik.Reporting.Charting.ChartSeries
        serieRequerimientos.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRequerimientos.Appearance.FillStyle.MainColor = Color.Snow
        serieRequerimientos.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieRequerimientos.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serieRequerimientos.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieRequerimientos.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        If Me.IdPagina = 1 Then
            ' Queries the service again with the same arguments. RR bars pair with PE bars and
            ' axis labels only by position, so both calls must return rows in the same order and
            ' number.
            Dim datasetTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp = ProteccionPE.ConsultarProteccionExtenteDeActividadesPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
            For Each filaTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datasetTemp.TblAreaMonitoreoBcp
                serieRequerimientos.AddItem(CDbl(filaTemp.porcentajeRR))
            Next
        ElseIf Me.IdPagina = 2 Then
            Dim datasetTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp = ProteccionPE.ConsultarProteccionExtenteDeCategoriasPorAreaEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
            For Each filaTemp As Com.Alvozo.LogicaNegocio.DsAreaMonitoreoBcp.TblAreaMonitoreoBcpRow In datasetTemp.TblAreaMonitoreoBcp
                serieRequerimientos.AddItem(CDbl(filaTemp.porcentajeRR))
            Next
        End If
        ' With autoscale off, the axis shows the labels added above instead of generated values.
        ' Those labels are rotated to 290 degrees and placed at a fixed offset so the long names
        ' fit.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' Added last, so the RR series is drawn after the PE series on the shared axis.
        Me.Chart1.Series.Add(serieRequerimientos)
    End Sub
End Class
