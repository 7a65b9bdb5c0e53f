' Draws a bar chart of how actions are spread across states for the monitoring record in
' IdMonitoreoBcp. When the chart asks for data, its handler builds one series from LlenarDatos.
' LlenarDatos queries the DAO obtained from the service locator and fills each row's Porcentaje
' with that row's share of the summed TotalAcciones. The handler then labels each bar and colours
' the first five by position.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Telerik.Reporting.Charting
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteGraficaEstadistEstadosAccMejBcp
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Must be set before the chart requests data, because LlenarDatos passes it to the query on
    ''' every NeedDataSource.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first means a repeated data request rebuilds one series instead of adding a
        ' copy beside the old one.
        Chart1.Series.Clear()

        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim s1 As ChartSeries = New ChartSeries()
        s1.Name = "EstadosAT"
        s1.Type = ChartSeriesType.Bar
        s1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Dim dres As DataSet = LlenarDatos()
        For Each row As DataRow In dres.Tables(0).Rows
            ' Each row yields one bar whose value is the computed percentage and whose label joins
            ' the localized prefix, the state name and the percentage.
            s1.AddItem(row("Porcentaje"), My.Resources.Idioma.Id & " " & row("EstadoAccionTratamiento") & " - " & row("Porcentaje") & "%")
        Next

        ' Colours go by position to the first five bars only; a sixth or later bar keeps the
        ' chart's default fill.
        If s1.Items.Count > 0 Then
            s1.Item(0).Appearance.FillStyle.MainColor = Color.LightBlue
            s1.Item(0).Appearance.FillStyle.SecondColor = Color.Blue
            If s1.Items.Count > 1 Then
                s1.Item(1).Appearance.FillStyle.MainColor = Color.Purple
                s1.Item(1).Appearance.FillStyle.SecondColor = Color.MediumPurple
                If s1.Items.Count > 2 Then
                    s1.Item(2).Appearance.FillStyle.MainColor = Color.LightYellow
                    s1.Item(2).Appearance.FillStyle.SecondColor = Color.Yellow
                    If s1.Items.Count > 3 Then
                        s1.Item(3).Appearance.FillStyle.MainColor = Color.LightGreen
                        s1.Item(3).Appearance.FillStyle.SecondColor = Color.Green
                        If s1.Items.Count > 4 Then
                            s1.Item(4).Appearance.FillStyle.MainColor = Color.Red
                            s1.Item(4).Appearance.FillStyle.SecondColor = Color.DarkRed
                        End If
                    End If
                End If
            End If
        End If

        Chart1.Series.Add(s1)
    End Sub

    Private Function LlenarDatos() As DataSet
        Dim DaoMotivoEstadoAccionBcp As IDaoMotivoEstadoAccionBcp = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoEstadoAccionBcp), IDaoMotivoEstadoAccionBcp)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsDatos As DataSet = DaoMotivoEstadoAccionBcp.ReporteEstadisticaEstadoAccionesMejoramiento(IdMonitoreoBcp)

        Dim total As Integer
        total = 0
        ' The first pass sums TotalAcciones over all rows so the second pass can turn each row
        ' into a share of that total.
        For Each drSub As DataRow In dsDatos.Tables(0).Rows
            total += drSub("TotalAcciones")
        Next

        For Each drSub As DataRow In dsDatos.Tables(0).Rows
            Dim val As Double
            ' With counts 3 and 1 the total is 4 and the rows get 75 and 25; 1 of 3 gives 33.33. A
            ' zero total skips the division and writes 0.
            If total > 0 Then
                val = Math.Round((Convert.ToDouble(drSub("TotalAcciones")) / Convert.ToDouble(total) * Convert.ToDouble(100)), 2)
            Else : val = 0
            End If
            ' The returned table must already have a Porcentaje column; the value is stored as
            ' text.
            drSub("Porcentaje") = val.ToString()
        Next

        Return dsDatos
    End Function
End Class
