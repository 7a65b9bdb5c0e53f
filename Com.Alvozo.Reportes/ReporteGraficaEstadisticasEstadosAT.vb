' Draws a pie chart of action-treatment statuses for one general improvement plan.
' IdPlanMejoramientoGeneral must be set before the chart requests its data, because LlenarDatos
' reads it to run the query. When the chart raises NeedDataSource, the handler calls LlenarDatos.
' LlenarDatos fills each row's Porcentaje from that status's share of all actions. The handler
' then turns each row into one labelled slice and colours the first five slices by position.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Processing
Imports System.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
''' <summary>
''' Clase encargada de la generación del reporte de las graficas estadísticas en formato Chart
''' </summary>
Partial Public Class ReporteGraficaEstadisticasEstadosAT

    ''' <summary>
    ''' Backing field for the plan id; it stays 0 until the property is set, and the query then runs
    ''' with 0.
    ''' </summary>
    Private _idPlanMejoramientoGeneral As Integer

    ''' <summary>
    ''' Constructor del reporte
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Propiedades"
    Public Property IdPlanMejoramientoGeneral As Integer
        Get
            Return _idPlanMejoramientoGeneral
        End Get
        Set(value As Integer)
            _idPlanMejoramientoGeneral = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Agrega los datos como serie al gráfico
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        ' Clearing first keeps series from piling up if the chart asks for data more than once.
        Chart1.Series.Clear()

        'esconde la leyenda
        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Center
        Chart1.Legend.Visible = False

        Dim serie As New Telerik.Reporting.Charting.ChartSeries()
        serie.Name = "EstadosAT"
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.PieCenter
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Dim dt As DataSet = Me.LlenarDatos()

        For Each dsRow As DataRow In dt.Tables(0).Rows
            ' The slice value is the Porcentaje string, and the label joins the resource text, the
            ' status and the percentage, for example "<Id> Abierta - 33.33%".
            serie.AddItem(dsRow.Item("Porcentaje"), My.Resources.Idioma.Id & " " & dsRow.Item("EstadoAccionTratamiento") & " - " & dsRow.Item("Porcentaje") & "%")
        Next

        ' Colours follow row order, so a status gets a different colour if the query returns rows
        ' in another order. The nesting touches an index only when that slice exists. Slices after
        ' the fifth keep the chart's default colours.
        If serie.Items.Count > 0 Then
            serie(0).Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
            serie(0).Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
            If serie.Items.Count > 1 Then
                serie(1).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                serie(1).Appearance.FillStyle.SecondColor = System.Drawing.Color.Orange
                If serie.Items.Count > 2 Then
                    serie(2).Appearance.FillStyle.MainColor = System.Drawing.Color.LightYellow
                    serie(2).Appearance.FillStyle.SecondColor = System.Drawing.Color.Yellow
                    If serie.Items.Count > 3 Then
                        serie(3).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                        serie(3).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                        If serie.Items.Count > 4 Then
                            serie(4).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                            serie(4).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                        End If
                    End If
                End If
            End If
        End If

        Chart1.Series.Add(serie)

    End Sub

    ''' <summary>
    ''' Obtiene los datos del reporte
    ''' </summary>
    ''' <returns>DataSet con los datos del reporte</returns>
    Private Function LlenarDatos() As DataSet
        'se cargan los datos
        Dim DaoAccionTratamiento As IDaoAccionTratamiento = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento), IDaoAccionTratamiento)
        Dim objDataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim dsDatos As DataSet
        Dim totalAcciones As Integer, porcentaje As Double

        'consultamos las estadisticas
        dsDatos = DaoAccionTratamiento.ReporteEstadisticaAccionesTratamiento(IdPlanMejoramientoGeneral)

        ' Sums the counts over all rows to get the denominator; counts 1 and 2 give a total of 3.
        totalAcciones = 0
        For Each filaDatos As DataRow In dsDatos.Tables(0).Rows
            totalAcciones += filaDatos("TotalAcciones")
        Next

        For Each filaDatos As DataRow In dsDatos.Tables(0).Rows
            ' This guard avoids dividing by zero when every count is 0; each row then gets 0.
            If totalAcciones > 0 Then
                ' Rounds to two decimals. For example, 1 of 3 actions gives 33.33.
                porcentaje = Math.Round(Convert.ToDouble(filaDatos("TotalAcciones")) / Convert.ToDouble(totalAcciones) * Convert.ToDouble(100), 2)
            Else
                porcentaje = 0
            End If
            ' The value is written back into the same DataSet as text. ToString uses the current
            ' culture, so the decimal separator can be a comma.
            filaDatos("Porcentaje") = porcentaje.ToString
        Next


        ' Returns the queried DataSet with Porcentaje filled in for every row.
        Return dsDatos
    End Function

End Class
