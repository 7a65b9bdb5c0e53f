' Shows a Telerik bar chart with one bar per activity in a business-continuity monitoring record,
' coloured bar by bar. Setting IdEmpresa writes the value into the report parameter of the same
' name. IdMonitoreoBcp is only stored and is read later by the chart's NeedDataSource handler,
' which queries the activity-monitoring data object with it. IdMonitoreoBcp must therefore be set
' before the chart requests data; otherwise the query receives 0.
Imports System.ComponentModel
Imports System.Drawing
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteGraficaFactorExpoDeActividadesPorCategoria
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        'Define the report data source and map the columns to the fields in the designer.
        Me.DataSource = Nothing

    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)

            ' The parameter is written before the field, so if that write throws, _idEmpresa keeps
            ' its previous value.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Needs a report parameter named IdEmpresa defined on the report.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            Me._idMonitoreoBcp = value
        End Set
    End Property

    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividad
    End Function
    ''' <summary>
    ''' Returns the localized PorcCumplimientoReq text, whatever the method name suggests.
    ''' </summary>
    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim ColorList(), SecondColorList() As System.Drawing.Color
        Dim serie As New Telerik.Reporting.Charting.ChartSeries()
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
        ' Clearing series and axis items keeps repeated data requests from piling up extra bars
        ' and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serie.Name = My.Resources.Idioma.TipoArea
        serie.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim daoActividadMonitoreo As IDaoActividadMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadMonitoreo)
        Dim desActividad As String
        Dim splitString() As String
        Dim dsActividadMonitoreo As LogicaNegocio.DsActividadMonitoreo
        dsActividadMonitoreo = daoActividadMonitoreo.ConsultarFactorExpoDeActividades(IdMonitoreoBcp)

        For Each actividadesMonitoreo As LogicaNegocio.DsActividadMonitoreo.TblActividadMonitoreoRow In dsActividadMonitoreo.TblActividadMonitoreo
            ' The bar and its axis label are added in the same pass, so item i always lines up
            ' with label i.
            serie.AddItem(Convert.ToDouble(actividadesMonitoreo.ponderacionExpoRiesgo))
            desActividad = ""

            ' Splitting on single spaces turns runs of spaces into empty tokens; these are skipped
            ' but still use one of the four positions checked below.
            splitString = Split(actividadesMonitoreo.descripcionActividad, " ")
            For j As Integer = 0 To splitString.Length - 1
                If splitString(j) <> "" Then
                    ' Only the first four tokens count, and only words longer than four characters
                    ' are kept, cut to four. For example, "Revisar plan de respaldo diario"
                    ' becomes " Revi resp", with a leading space; shorter words vanish, so the
                    ' label can be empty.
                    If j < 4 Then
                        If splitString(j).Count > 4 Then
                            desActividad = desActividad & " " & splitString(j).Remove(4)
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(desActividad)
        Next

        Dim iteration As Integer = 0
        ColorList = {Color.DarkCyan, _
                    Color.Maroon, _
                    Color.Purple, _
                    Color.DarkRed, _
                    Color.Khaki, _
                    Color.DodgerBlue, _
                    Color.DarkMagenta, _
                    Color.MediumVioletRed, _
                    Color.SeaGreen}

        SecondColorList = {Color.MediumAquamarine, _
                          Color.Chocolate, _
                          Color.MediumPurple, _
                          Color.Red, _
                          Color.FloralWhite, _
                          Color.DeepSkyBlue, _
                          Color.Orchid, _
                          Color.MediumOrchid, _
                          Color.LightSeaGreen}

        For Each serieItem As Telerik.Reporting.Charting.ChartSeriesItem In serie.Items
            ' Wraps after index 8 so bars cycle through the nine colour pairs; the tenth bar
            ' reuses DarkCyan/MediumAquamarine. Both lists must keep nine entries to match this
            ' bound.
            If iteration > 8 Then
                iteration = 0
            End If
            serieItem.Appearance.FillStyle.MainColor = ColorList(iteration)
            serieItem.Appearance.FillStyle.SecondColor = SecondColorList(iteration)
            iteration += 1
        Next

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' With automatic positioning off, the fixed Y offset and the 290-degree rotation slant the
        ' short labels under the bars. AutoScale off keeps the labels added above.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Show
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black


        ' The series is attached only after every item has been added and coloured.
        Chart1.Series.Add(serie)

    End Sub


End Class
