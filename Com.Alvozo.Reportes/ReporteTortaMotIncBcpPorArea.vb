' Builds a pie chart of how many times each non-compliance reason occurred for one office or area
' in a BCP monitoring. Callers set IdEmpresa, IdMonitoreoBcp and Fila before rendering. When the
' chart asks for data, the handler queries the monitoring service with those values. It then
' builds one pie series and colors its slices from a repeating palette.
Imports System.Drawing
Imports System.Windows.Forms


Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Partial Public Class ReporteTortaMotIncBcpPorArea
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Zero-based index into the offices returned for the monitoring; it selects which office the
    ''' chart shows.
    ''' </summary>
    Private _fila As Integer

    Public Sub New()
        Me.InitializeComponent()
        ' The report binds no data of its own; the chart fills itself in its NeedDataSource
        ' handler.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer

        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)

            ' The value is copied into the report parameter so report expressions can read it.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value

        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)


        Me.ReportParameters("IdEmpresa").Value = IdEmpresa


    End Sub

    Public Property IdMonitoreoBcp() As Integer

        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value

        End Set
    End Property

    Public Property Fila() As Integer

        Get
            Return _fila
        End Get
        Set(ByVal value As Integer)
            _fila = value

        End Set
    End Property

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Me.Chart1.Legend.Visible = False


        Dim series As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries
        Dim item As Telerik.Reporting.Charting.ChartSeriesItem

        ' Clearing first keeps repeated data requests from stacking old series and axis items.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()
        series.Name = "Riesgos"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie
        Dim dsOficinaMonitoreoBcp As DsOficinaMonitoreoBcp = Nothing

        'Recupera la coleccion a graficar
        Dim monitoreobcpService As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim dsMotivoIncumplimientoBcp As DsMotivoIncumplimientoBcp = monitoreobcpService.ConsultarMotivosIncumplimientoReqBcpPorIdMonitoreo(Me.IdMonitoreoBcp)

        dsOficinaMonitoreoBcp = monitoreobcpService.ConsultarAreasOficinasSeleccionadasParaMonitoreo(Me.IdMonitoreoBcp)
        ' Fila must be a valid row index in this table, otherwise the lookup throws.
        Dim rowOficinaMonitoreoBcp As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow = dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.Item(Fila)

        'Agrega la serie leida
        Dim row As DsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcpRow

        For Each row In dsMotivoIncumplimientoBcp.TblMotivoIncumplimientoBcp
            ' One service call per reason; reasons with a count of zero are still added as slices.
            Dim numVecesMot As Integer = monitoreobcpService.ConsultarNumVecesDeMotivoIncumplimientoPorOficina(rowOficinaMonitoreoBcp.idOficina, row.idMotivoIncumplimientoBcp)
            ' The slice label is the reason's id as text.
            series.AddItem(numVecesMot, CStr(row.idMotivoIncumplimientoBcp))

        Next

        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Dim cont As Integer = 0
        Dim coloresPalette() As System.Drawing.Color = {System.Drawing.Color.Purple, System.Drawing.Color.SteelBlue, System.Drawing.Color.Aqua, System.Drawing.Color.Yellow, System.Drawing.Color.Navy, System.Drawing.Color.Green, System.Drawing.Color.Blue, System.Drawing.Color.Red, System.Drawing.Color.Cyan}

        For Each item In series.Items

            ' Cycles the nine colors: items 0 to 8 take palette entries 0 to 8, and the tenth item
            ' resets to Purple.
            If cont > 8 Then
                cont = 0
            End If

            item.Appearance.FillStyle.MainColor = coloresPalette(cont)
            ' Setting both colors to the same value gives each slice a solid fill.
            item.Appearance.FillStyle.SecondColor = coloresPalette(cont)

            cont = cont + 1
        Next

        Me.Chart1.Series.Add(series)
    End Sub


End Class
