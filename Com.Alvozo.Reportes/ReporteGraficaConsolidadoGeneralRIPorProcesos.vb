' Builds the bar chart of inherent-risk values per process for this report. When Chart1 asks for
' data, the handler resets the chart and picks a query from IdTipoProceso: filtered by process
' type and company, or general for the company. Each returned row becomes one bar, coloured by its
' colorNivel, plus one x-axis label made from shortened words of its name. IdEmpresa and
' IdTipoProceso must be set before the chart requests data. The shared functions return localized
' resource text.
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteGraficaConsolidadoGeneralRIPorProcesos
    Inherits Telerik.Reporting.Report

#Region "Métodos o funciones"
    ''' <summary>
    ''' Shared, so it can be called without a report instance; it returns the localized label for
    ''' the risk value.
    ''' </summary>
    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Procesos
    End Function
#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Backs IdEmpresa, which is passed to whichever consolidated query runs.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Backs IdTipoProceso; zero means no process-type filter and selects the general query.
    ''' </summary>
    Private _idTipoProceso As Integer
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get

        Set(ByVal value As Integer)
            _idTipoProceso = value
        End Set
    End Property

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Gráficas"

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Bottom

        Chart1.Legend.Visible = False

        Dim ChartSeries1 As New ChartSeries
        ' Clearing the series and axis items keeps a repeated data request from adding bars and
        ' labels on top of earlier ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ChartSeries1.Type = ChartSeriesType.Bar

        ChartSeries1.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.Center
        ChartSeries1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ChartSeries1.Appearance.LabelAppearance.LabelLocation = StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim consolidado As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim ds As DsEstudio
        ' Any non-zero value, including negatives, takes the filtered query.
        If IdTipoProceso <> 0 Then
            ds = consolidado.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(IdTipoProceso, IdEmpresa)
        Else
            ds = consolidado.ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(IdEmpresa)
        End If

        ' Index of the next bar to colour. It advances once per row, whatever its colorNivel.
        Dim count As Integer = 0

        'Array de los nombres de las Categorias
        Dim ValoresIniciales As String
        Dim nombreEstudios As String
        Dim Cadena As String
        Dim largo As Integer
        Dim letras As String
        Dim array As String()

        ' Each row adds one bar and one axis item in the same order, so bar N lines up with label
        ' N.
        For Each oRow As DsEstudio.TblEstudioRow In ds.TblEstudio.Rows
            ChartSeries1.AddItem(oRow.valorRiesgoInherente)
            If oRow.colorNivel = "rojo" Then
                ChartSeries1(count).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                ChartSeries1(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                ChartSeries1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            ElseIf oRow.colorNivel = "amarillo" Then
                ChartSeries1(count).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                ChartSeries1(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                ChartSeries1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            ElseIf oRow.colorNivel = "verde" Then
                ChartSeries1(count).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                ChartSeries1(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                ChartSeries1.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            Else
                count = count + 1
            End If

            ValoresIniciales = ""

            ' Obtiene el nombre de los procesos
            nombreEstudios = oRow.nombreEstudio
            ' With a limit of -1 there is no cap on the pieces. Consecutive spaces yield empty
            ' pieces, which are skipped below but still use up positions.
            array = Split(nombreEstudios, " ", -1)
            For i As Integer = 0 To array.Length - 1
                If array(i) <> "" Then
                    ' Only the first four positions count, and words of four characters or fewer
                    ' are dropped. "Gestion de Compras Nacionales" gives " Gest Comp Naci", with a
                    ' leading space. A name with no longer words gives an empty label.
                    If i < 4 Then
                        If array(i).Count > 4 Then
                            Cadena = array(i)
                            largo = 4
                            ' Remove(4) keeps the first four characters.
                            letras = Cadena.Remove(largo)
                            ValoresIniciales = ValoresIniciales + " " + letras
                        End If
                    End If
                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(ValoresIniciales)

        Next

        ' Turning off auto-scale makes the axis show the items added in the loop.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed manually, 20 units down and rotated to 290 degrees, so long labels
        ' slant instead of overlapping.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' The series is added only after all its items and colours are set.
        Chart1.Series.Add(ChartSeries1)

    End Sub
#End Region

End Class
