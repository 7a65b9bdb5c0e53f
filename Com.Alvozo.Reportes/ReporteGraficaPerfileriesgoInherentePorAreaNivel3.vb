' Builds a bar chart of how many threats fall into each loss range for one study, area and level
' in a Telerik report. The caller sets IdEstudio, IdArea and IdNivel before rendering. When Chart1
' raises NeedDataSource, the handler clears the chart, queries the risk service with those three
' values, and adds one bar and one axis label per returned row. The two shared functions return
' localized text from the resources.
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ReporteGraficaPerfileriesgoInherentePorAreaNivel3
    Inherits Telerik.Reporting.Report

#Region "Propiedades"

    ''' <summary>
    ''' The chart query reads this value, so set it before the report renders.
    ''' </summary>
    Dim _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    Dim _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            _idArea = value
        End Set
    End Property

    Dim _idNivel As Integer
    Public Property IdNivel() As Integer
        Get
            Return _idNivel
        End Get
        Set(ByVal value As Integer)
            _idNivel = value
        End Set
    End Property

#End Region

#Region "Constructores"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

    Public Shared Function NumeroAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function
    Public Shared Function RangoPerdida() As String
        Return My.Resources.Idioma.RangoPerdida
    End Function
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom

        ' Clearing series and axis items keeps bars and labels from a previous NeedDataSource run
        ' from stacking up.
        Me.Chart1.Legend.Visible = False
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()


        Dim serie As New Telerik.Reporting.Charting.ChartSeries()
        serie.Name = "Riesgos"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Cyan
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkCyan
        Dim consulta As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsRango As DsRangoPerdidaEstudio


        dsRango = consulta.ConsultarDistribucionAmenazasEnRangosDePerdidaPorArea(Me.IdEstudio, Me.IdArea, Me.IdNivel)
        Dim i As Integer = 0

        ' Bars and labels pair up by position, so each branch adds exactly one of each. For
        ' example, a row with valorInicial 0, valorFinal 100 and a null total gives a zero bar
        ' labeled "0-100".
        For Each fila As DsRangoPerdidaEstudio.TblRangoPerdidaEstudioRow In dsRango.TblRangoPerdidaEstudio
            If fila.IstotalAmenazasPorNivelNull Then
                serie.AddItem(0)
                Me.Chart1.PlotArea.XAxis.AddItem((CStr(fila.valorInicial) & "-" & CStr(fila.valorFinal)))
            Else
                serie.AddItem(CDbl(fila.totalAmenazasPorNivel))
                Me.Chart1.PlotArea.XAxis.AddItem((CStr(fila.valorInicial) & "-" & CStr(fila.valorFinal)))

            End If

        Next

        ' Labels are placed manually at Y 50 and turned 270 degrees, so long range texts read
        ' vertically.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 50
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 270

        ' With AutoScale off, the axis keeps the items added in the loop instead of generating its
        ' own ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Me.Chart1.Series.Add(serie)
    End Sub


End Class
