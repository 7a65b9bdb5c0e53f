' Builds a Telerik report bar chart that shows two percentage values per office, taken from the
' BCP monitoring service. The host sets IdArea and IdMonitoreoBcp before the chart requests data.
' The NeedDataSource handler then runs one query and walks the resulting rows twice. The first
' pass adds a colour-banded porcentajePE bar and a shortened axis label for each row, and the
' second pass adds a plain porcentajeRR bar for each row. CumplPE and Oficina are shared functions
' that return localized captions from the resources.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Partial Public Class ReporteGraficaPEPorOficina
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            _idEmpresa = value
        End Set
    End Property
    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property
    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(value As Integer)
            _idArea = value
        End Set
    End Property
    Public Shared Function CumplPE() As String
        Dim valor As String = My.Resources.Idioma.PorcCumplimientoReq

        Return valor
    End Function

    Public Shared Function Oficina() As String
        Dim valor As String = My.Resources.Idioma.Oficina

        Return valor
    End Function

    ''' <summary>
    ''' The handler rebuilds the chart from scratch each time. Clearing the series and the X-axis
    ''' items stops bars and labels from piling up if data is requested again.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = ContentAlignment.BottomCenter
        Chart1.Legend.Visible = False

        Dim serie As New ChartSeries()

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serie.Type = ChartSeriesType.Bar

        serie.Appearance.LabelAppearance.Position.AlignedPosition = ContentAlignment.MiddleCenter
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' The query is filtered by IdArea and IdMonitoreoBcp, so both must be set before the
        ' report renders.
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)

        Dim ds As DsOficinaMonitoreoBcp
        ds = monitoreoBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(IdArea, IdMonitoreoBcp)
        ' i indexes the item that was just added, and it advances only when one of the three
        ' colour bands matches.
        Dim i As Integer = 0
        Dim n As Integer
        For Each oficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In ds.TblOficinaMonitoreoBcp


            serie.AddItem(Convert.ToDouble(oficina.porcentajePE))

            ' The bands work out to: below 40 is red, 40 up to under 80 is yellow, and 80 up to
            ' 100.01 is green. For example, 39.5 is red, 55 is yellow and 85 is green. A value of
            ' 100.01 or more gets no per-item colour.
            If Convert.ToDouble(oficina.porcentajePE) < 40 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Red
                serie(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf Convert.ToDouble(oficina.porcentajePE) > 39 And Convert.ToDouble(oficina.porcentajePE) < 80 Then
                serie(i).Appearance.FillStyle.MainColor = Color.Yellow
                serie(i).Appearance.FillStyle.SecondColor = Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1

            ElseIf Convert.ToDouble(oficina.porcentajePE) > 79 And Convert.ToDouble(oficina.porcentajePE) < 100.01 Then
                serie(i).Appearance.FillStyle.MainColor = Color.LightGreen
                serie(i).Appearance.FillStyle.SecondColor = Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1


            End If

            ' The label keeps each of the first four words that has more than four characters, cut
            ' to four characters, and prefixes each with a space. Shorter words are dropped. For
            ' example, "San Pedro Norte" becomes " Pedr Nort", and a name with no long word gives
            ' an empty label.
            Dim NombreCorto As String = ""

            Dim Nombre As String = oficina.nombreOficina
            Dim NombresSeparados() As String
            NombresSeparados = Split(Nombre, " ")

            Dim nombre_n As String

            For n = 0 To NombresSeparados.Length - 1

                If NombresSeparados(n) <> "" AndAlso n < 4 AndAlso NombresSeparados(n).Count > 4 Then
                    nombre_n = (NombresSeparados(n).Remove(4))

                    NombreCorto += " " + nombre_n


                End If

            Next

            ' One axis item is added per row, in the same order as the bars, so each label lines
            ' up with its bar.
            Me.Chart1.PlotArea.XAxis.AddItem(NombreCorto)

        Next

        Me.Chart1.Series.Add(serie)

        ' The second series reuses the same rows in the same order, so its porcentajeRR bars pair
        ' with the labels. It has a uniform fill and no banding.
        serie = New ChartSeries()


        serie.Type = Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = Color.Snow
        serie.Appearance.FillStyle.SecondColor = Color.AliceBlue


        serie.Appearance.LabelAppearance.Position.AlignedPosition = ContentAlignment.MiddleCenter
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each oficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In ds.TblOficinaMonitoreoBcp

            serie.AddItem(Convert.ToDouble(oficina.porcentajeRR))
        Next


        ' AutoScale is off so the axis keeps the items added above instead of generating its own.
        ' The labels are rotated 290 degrees and offset 20 downward to make room for the names.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' This series is added after the first one, so each office shows its porcentajeRR bar
        ' second.
        Me.Chart1.Series.Add(serie)

    End Sub

End Class
