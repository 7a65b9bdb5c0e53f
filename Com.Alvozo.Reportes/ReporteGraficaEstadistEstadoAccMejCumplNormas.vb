' Builds a pie chart of improvement actions per status for the audit plan in IdPlanAuditoria,
' which must be set before the chart asks for data. When the chart requests data, LlenarDatos
' loads the rows through the data access locator, sums TotalAcciones and writes each row's share
' into Porcentaje. The chart handler then turns each row into a labelled slice and colours the
' first five slices.
Imports System.Data
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteGraficaEstadistEstadoAccMejCumplNormas
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Plan key passed to the query; it stays 0 if the property is never assigned.
    ''' </summary>
    Private _idPlanAuditoria As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            _idPlanAuditoria = value
        End Set
    End Property

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first keeps a repeated data request from stacking a second pie series on the
        ' chart.
        Chart1.Series.Clear()
        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Left
        ' The legend is hidden because each slice label already shows the status and its
        ' percentage.
        Chart1.Legend.Visible = False

        'Se pone las propiedades de la grafica
        Dim serieAT As New Telerik.Reporting.Charting.ChartSeries
        serieAT.Name = "EstadosAT"
        serieAT.Type = Telerik.Reporting.Charting.ChartSeriesType.Pie
        serieAT.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Dim _dsDatos As DataSet = LlenarDatos()
        For Each row As DataRow In _dsDatos.Tables(0).Rows
            ' The slice value is the Porcentaje text written by LlenarDatos, so a row holding 3 of
            ' 12 actions gives value 25 and a label ending in "- 25%".
            serieAT.AddItem(row.Item("Porcentaje"), My.Resources.Idioma.Id & " " & row("EstadoAccionTratamiento") & " - " & row("Porcentaje") & "%")
        Next

        ' Colour pairs are set by slice position up to the fifth; any later slices keep the
        ' chart's default fill.
        If serieAT.Items.Count > 0 Then
            serieAT(0).Appearance.FillStyle.MainColor = Color.LightBlue
            serieAT(0).Appearance.FillStyle.SecondColor = Color.Blue
            If serieAT.Items.Count > 1 Then
                serieAT(1).Appearance.FillStyle.MainColor = Color.LightYellow
                serieAT(1).Appearance.FillStyle.SecondColor = Color.YellowGreen
                If serieAT.Items.Count > 2 Then
                    serieAT(2).Appearance.FillStyle.MainColor = Color.Plum
                    serieAT(2).Appearance.FillStyle.SecondColor = Color.Orchid
                    If serieAT.Items.Count > 3 Then
                        serieAT(3).Appearance.FillStyle.MainColor = Color.LightGreen
                        serieAT(3).Appearance.FillStyle.SecondColor = Color.Green
                        If serieAT.Items.Count > 4 Then
                            serieAT(4).Appearance.FillStyle.MainColor = Color.Snow
                            serieAT(4).Appearance.FillStyle.SecondColor = Color.Teal
                        End If
                    End If
                End If
            End If
        End If

        Chart1.Series.Add(serieAT)
    End Sub

    Private Function LlenarDatos() As DataSet
        Dim _daoMotivoEstadoAccionAuditoria As AuditoriaSGR.IDaoMotivoEstadoAccionAuditoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionAuditoria)
        Dim _database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The first table must carry TotalAcciones and a writable Porcentaje column, because both
        ' loops below use them.
        Dim _datos As DataSet = _daoMotivoEstadoAccionAuditoria.ReporteEstadisticaEstadoAccionesMejoramientoParaCumplNormas(IdPlanAuditoria)

        ' A first pass finds the total so the second can compute shares: counts 3 and 1 give a
        ' total of 4, then 75 and 25.
        Dim total As Integer = 0
        Dim porcentaje As Double
        For Each r As DataRow In _datos.Tables(0).Rows
            total += r.Item("TotalAcciones")
        Next

        For Each r As DataRow In _datos.Tables(0).Rows
            If total > 0 Then
                ' porcentaje keeps the two-decimal result: 1 of 3 actions gives 33.33. Slices may
                ' therefore not add up to exactly 100.
                porcentaje = Math.Round((Convert.ToDouble(r.Item("TotalAcciones")) / Convert.ToDouble(total) * Convert.ToDouble(100)), 2)
            Else
                ' A zero total, from no rows or all-zero counts, skips the division and gives
                ' every slice 0.
                porcentaje = 0
            End If
            r.Item("Porcentaje") = porcentaje.ToString
        Next

        Return _datos
    End Function
End Class
