' Draws a bar chart of monitoring history for one chosen scope: a type of area, an area, a
' critical activity, a category or an office. Each Id property setter stores its value and also
' copies it into the report parameter of the same name, so the filter is set on the report before
' it renders. When the chart requests data, the handler picks the first non-zero identifier in a
' fixed priority order and fetches a dataset through the service locator. It then builds two bar
' series from the same rows: existing protection, coloured by threshold bands, and residual risk
' in one pale colour. Each row also adds one date label to the x-axis.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteGraficaHistoricoMonitoreosBcp
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()

    End Sub
    Private _idTipoArea As Integer
    ''' <summary>
    ''' The setter writes the report parameter before updating the backing field, so the Get value
    ''' and the "IdTipoArea" parameter hold the same number after any assignment. The other four Id
    ''' properties follow the same pattern.
    ''' </summary>
    Public Property IdTipoArea As Integer
        Get
            Return Me._idTipoArea
        End Get
        Set(value As Integer)
            InicializarTipoArea(value)
            Me._idTipoArea = value
        End Set
    End Property
    ''' <summary>
    ''' The name "IdTipoArea" must match a parameter defined on this report, because the value is
    ''' written through the ReportParameters collection by that name.
    ''' </summary>
    Protected Sub InicializarTipoArea(ByVal IdTipoArea As Integer)
        Me.ReportParameters("IdTipoArea").Value = IdTipoArea
    End Sub

    Private _idArea As Integer
    Public Property IdArea As Integer
        Get
            Return _idArea
        End Get
        Set(value As Integer)
            InicializarArea(value)
            _idArea = value
        End Set
    End Property
    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

    Private _idActividadCritica As Integer
    Public Property IdActividadCritica() As Integer
        Get
            Return Me._idActividadCritica
        End Get
        Set(ByVal value As Integer)
            Me.InicializarActividad(value)
            Me._idActividadCritica = value
        End Set
    End Property
    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub

    Private _idCategoriaBcp As Integer
    Public Property IdCategoriaBcp As Integer
        Get
            Return _idCategoriaBcp
        End Get
        Set(value As Integer)
            InicializarCategoria(value)
            _idCategoriaBcp = value
        End Set
    End Property
    Protected Sub InicializarCategoria(ByVal IdCategoriaBcp As Integer)
        Me.ReportParameters("IdCategoriaBcp").Value = IdCategoriaBcp
    End Sub

    Private _idOficina As Integer
    Public Property IdOficina As Integer
        Get
            Return _idOficina
        End Get
        Set(value As Integer)
            InicializarOficina(value)
            _idOficina = value
        End Set
    End Property
    Protected Sub InicializarOficina(ByVal IdOficina As Integer)
        Me.ReportParameters("IdOficina").Value = IdOficina
    End Sub

    ''' <summary>
    ''' Returns the localized label for the compliance percentage from the Idioma resources. Being
    ''' Shared, it can be called without a report instance.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function
    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function
    Private Sub Chart1_NeedDataSource(sender As Object, e As System.EventArgs) Handles Chart1.NeedDataSource
        'Ubicación de la series
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Charting.Styles.AlignedPositions)
        'Ocultar el texto de la leyenda de las series
        Chart1.Legend.Visible = False

        'Creación de la serie
        Dim oSerieHistorico As New Telerik.Reporting.Charting.ChartSeries()

        ' Clearing the old series and axis items first means a repeated NeedDataSource call
        ' rebuilds the chart. Without it, new bars and date labels would be added after the
        ' previous ones.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        'PROTECCIÓN EXISTENTE
        'Asignación del alias
        oSerieHistorico.Name = My.Resources.Idioma.Monitoreos
        oSerieHistorico.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        'Ubicación de los datos en X
        oSerieHistorico.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)
        'Color del texto en barra
        oSerieHistorico.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        'Visualizar los datos de la serie
        oSerieHistorico.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside


        ' The monitoring service comes from the locator, so this report only depends on the
        ' IMonitoreoBcp interface.
        Dim objMonitoreosBcp As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim objHistorialMonitoreosBcp As DsHistoricoMonitoreo

        ' The first non-zero identifier wins. For example, with IdTipoArea = 0, IdArea = 5 and
        ' IdOficina = 3, only the area query runs and the office is ignored. When all five are
        ' zero, the office query runs with 0.
        If IdTipoArea <> 0 Then
            objHistorialMonitoreosBcp = objMonitoreosBcp.ConsultarHistoricoMonitoreosPorTipoArea(IdTipoArea)
        ElseIf IdArea <> 0 Then
            objHistorialMonitoreosBcp = objMonitoreosBcp.ConsultarHistoricoMonitoreosPorArea(IdArea)
        ElseIf IdActividadCritica <> 0 Then
            objHistorialMonitoreosBcp = objMonitoreosBcp.ConsultarHistoricoMonitoreosPorActividadClave(IdActividadCritica)
        ElseIf IdCategoriaBcp <> 0 Then
            objHistorialMonitoreosBcp = objMonitoreosBcp.ConsultarHistoricoMonitoreosPorCategoria(IdCategoriaBcp)
        Else
            objHistorialMonitoreosBcp = objMonitoreosBcp.ConsultarHistoricoMonitoreosPorOficina(IdOficina)
        End If

        ' i points at the bar just added to oSerieHistorico, so the colouring below applies to
        ' that bar. It advances only when one of the three bands matches.
        Dim i As Integer = 0
        'Asignación de los datos
        For Each objRegHistorialMonitoreosBcp As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In objHistorialMonitoreosBcp.TblHistoricoMonitoreo
            ' The protection value is both the bar height and its label text.
            oSerieHistorico.AddItem(Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo), objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo)
            ' Each date label is added in the same loop as its bar, so label n lines up with bar n
            ' on the x-axis.
            Chart1.PlotArea.XAxis.AddItem(objRegHistorialMonitoreosBcp.fechaMonitoreo.ToString("dd/MM/yyyy"))

            ' The bands are: below 40 is red, 40 up to just under 80 is yellow, and 80 to 100 is
            ' green. For example, 39.5 is red, 79.5 is yellow (39 < 79.5 < 80) and 100 is green. A
            ' value of 100.01 or more matches no band and keeps the default fill.
            If Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo) < 40 Then
                oSerieHistorico.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                oSerieHistorico.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                oSerieHistorico.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i += 1
            ElseIf 39 < Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo) And Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo) < 80 Then
                oSerieHistorico.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                oSerieHistorico.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                oSerieHistorico.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i += 1
            ElseIf 79 < Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo) And Convert.ToDouble(objRegHistorialMonitoreosBcp.proteccionExistenteMonitoreo) < 100.01 Then
                oSerieHistorico.Item(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                oSerieHistorico.Item(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                oSerieHistorico.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                i += 1
            End If
        Next

        'RIESGO RESIDUAL
        'Creación de la serie
        Dim objSerieHiloRiesgo As New Telerik.Reporting.Charting.ChartSeries()
        ' This second series reads the same rows in the same order, so each residual-risk bar sits
        ' beside the protection bar with the same date.
        objSerieHiloRiesgo.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        'Color de la serie
        objSerieHiloRiesgo.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        objSerieHiloRiesgo.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        'Ubicación de los datos de la serie
        objSerieHiloRiesgo.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Charting.Styles.AlignedPositions)
        'Color del texto del contenido de la gráfica
        objSerieHiloRiesgo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        'Visualizar los datos de la serie
        objSerieHiloRiesgo.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        For Each objRegHistorialMonitoreosBcp As DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In objHistorialMonitoreosBcp.TblHistoricoMonitoreo
            'Agregar los items o los valores
            objSerieHiloRiesgo.AddItem(Convert.ToDouble(objRegHistorialMonitoreosBcp.riesgoResidualMonitoreo), objRegHistorialMonitoreosBcp.riesgoResidualMonitoreo)
        Next

        ' Turning AutoScale off makes the axis show the date labels added in the loop instead of
        ' generated ones.
        Chart1.PlotArea.XAxis.AutoScale = False


        ' Series are drawn in the order they are added, so the protection bars come before the
        ' residual-risk bars in each date group.
        Chart1.Series.Add(oSerieHistorico)
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.True
        Chart1.Series.Add(objSerieHiloRiesgo)


    End Sub

End Class
