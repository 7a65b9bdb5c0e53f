' Builds a Telerik report and chart that show, for each office in one area and one BCP monitoring
' run, the existing-protection percentage and the residual-risk percentage. Setting IdEmpresa,
' IdMonitoreoBcp or IdArea copies the value into the report parameter of the same name and into
' its backing field. The report's NeedDataSource handler and Chart1's handler both run the same
' monitoring query with IdArea and IdMonitoreoBcp, so those two properties must be set before
' rendering. The chart gets two series in row order: PE bars coloured by band and RR bars in one
' fixed colour, with shortened office names on the x-axis. Shared functions return localized
' captions, the company name and the licence text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting.Drawing

Partial Public Class ReportePEPorOficina
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' An empty DataSource makes Telerik raise NeedDataSource at processing time, so the data
        ' is read only after the Id properties have been set.
        Me.DataSource = Nothing
    End Sub

#Region "Propiedades"
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report parameter is written first and the field second, so both hold the same
            ' value afterwards; the same pattern is used for the other two properties.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idMonitoreoBcp As Integer
    ''' <summary>
    ''' Together with IdArea, this value selects the rows for both the table and the chart; neither
    ''' data handler reads IdEmpresa.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Private _idArea As Integer
    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(value As Integer)
            InicializarArea(value)
            _idArea = value
        End Set
    End Property

    ''' <summary>
    ''' Each Inicializar method indexes ReportParameters by a fixed name, which must match a
    ''' parameter defined on the report.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarArea(ByVal IdArea As Integer)
        Me.ReportParameters("IdArea").Value = IdArea
    End Sub

#End Region

    ''' <summary>
    ''' Loads the company through the configuration service and returns nombreEmpresa from the first
    ''' row of tblEmpresa; an id with no row makes Item(0) fail instead of returning Nothing.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        Dim NombreEmpresa As Object
        Dim daoConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsNombreEmpresa As DsEmpresa = daoConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        NombreEmpresa = dsNombreEmpresa.tblEmpresa.Item(0).nombreEmpresa
        Return NombreEmpresa
    End Function
    ''' <summary>
    ''' These Shared functions return localized strings from the Idioma resources and need no report
    ''' instance.
    ''' </summary>
    Public Shared Function Pagina() As String
        Pagina = My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        NombreEmpresa = My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Oficina() As String
        Oficina = My.Resources.Idioma.Oficina
    End Function
    Public Shared Function NivelRiesgo() As String
        NivelRiesgo = My.Resources.Idioma.NivelRiesgo
    End Function
    Public Shared Function PorcentajePE() As String
        PorcentajePE = My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function PorcentajeRR() As String
        PorcentajeRR = My.Resources.Idioma.RiesgoResidual
    End Function
    Public Shared Function Id() As String
        Id = My.Resources.Idioma.Id
    End Function
    Public Shared Function ReportePEyRRPorOficina() As String
        ReportePEyRRPorOficina = My.Resources.Idioma.ReportePEyRRPorOficina
    End Function
    Public Shared Function CumplPE() As String
        CumplPE = My.Resources.Idioma.PorcCumplimientoReq
    End Function
    ''' <summary>
    ''' Rebuilds Chart1 from scratch on each request: first the PE series with per-bar colours and
    ''' the x-axis labels, then the RR series.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource
        Dim i As Integer = 0
        Dim y As Integer = 0
        Dim LabelEjeX As String
        Dim cadenaText As String()

        Dim monitorBcp As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' This is the same query and the same arguments as the report's handler, so the bars
        ' follow the table's office order.
        Dim dsOficinas As DsOficinaMonitoreoBcp = monitorBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)

        Dim series As New Telerik.Reporting.Charting.ChartSeries
        With Chart1
            .Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
            .Legend.Visible = False
            ' Clearing the series and the axis items stops a repeated NeedDataSource from
            ' appending to the previous run's bars and labels.
            .Series.Clear()
            .PlotArea.XAxis.Clear()
        End With


        With series
            .Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

            .Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)

            .Appearance.TextAppearance.TextProperties.Color = Color.Black

            .Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)
        End With



        ' Each row adds one PE bar and one x-axis label, so bar k and label k come from the same
        ' office.
        For Each row As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinas.TblOficinaMonitoreoBcp

            series.AddItem(Convert.ToDouble(row.porcentajePE))

            ' The bands are checked in order: 25 is red; 39.5 is still red because the first test
            ' wins; 60 and 79.5 are yellow; 85 and 100 are light green. A value of 100.01 or more
            ' matches no branch.
            If (Convert.ToDouble(row.porcentajePE) < 40.0) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.Red
                series.Item(i).Appearance.FillStyle.SecondColor = Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf ((Convert.ToDouble(row.porcentajePE) > 39.0) And (Convert.ToDouble(row.porcentajePE) < 80.0)) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.Yellow
                series.Item(i).Appearance.FillStyle.SecondColor = Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            ElseIf ((Convert.ToDouble(row.porcentajePE) > 79.0) And (Convert.ToDouble(row.porcentajePE) < 100.01)) Then
                series.Item(i).Appearance.FillStyle.MainColor = Color.LightGreen
                series.Item(i).Appearance.FillStyle.SecondColor = Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                i = i + 1
            End If

            ' The label keeps only the first four space-separated pieces, drops any piece of four
            ' characters or fewer, and cuts the rest to four characters. For example, "Oficina
            ' Central Norte de Lima" gives " Ofic Cent Nort", with a leading space.
            LabelEjeX = ""
            cadenaText = Split(row.nombreOficina, " ")
            For y = 0 To cadenaText.Length - 1
                If cadenaText(y) <> "" Then
                    If y < 4 Then
                        If cadenaText(y).Count > 4 Then
                            Dim aux As String = cadenaText(y).Remove(4)
                            LabelEjeX = LabelEjeX + " " + aux
                        End If
                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(LabelEjeX)
        Next
        Chart1.Series.Add(series)

        ' The second series holds porcentajeRR in one fixed colour per bar and reuses the same
        ' label placement as the PE series.
        series = New Telerik.Reporting.Charting.ChartSeries
        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        series.Appearance.FillStyle.MainColor = Color.Snow
        series.Appearance.FillStyle.SecondColor = Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)

        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        ' This loop runs in the same row order as the first, so each RR bar lines up with the PE
        ' bar and label of the same office.
        For Each row As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsOficinas.TblOficinaMonitoreoBcp
            series.AddItem(Convert.ToDouble(row.porcentajeRR))
        Next


        ' Turning AutoScale off makes the axis show the labels added above instead of generated
        ' values. The labels are set to a fixed Y offset of 20 and rotated by 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(20, Global.System.Single)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(290, Global.System.Single)
        Chart1.PlotArea.XAxis.AutoScale = False


        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True


        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        Chart1.Series.Add(series)

    End Sub

    ''' <summary>
    ''' Supplies the rows for the report body from the same monitoring query that the chart uses.
    ''' </summary>
    Private Sub ReportePEPorOficina_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
        Dim monitorBcp As BCP.IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' The data is assigned to the processing instance passed as sender, not to Me, so the
        ' report definition keeps its empty DataSource.
        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim tabla As New DataTable("Table")
        Dim ds As DsOficinaMonitoreoBcp = monitorBcp.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(Me.IdArea, Me.IdMonitoreoBcp)
        ' Merge copies the typed table's columns and rows into a plain DataTable named "Table",
        ' and DataMember is then set to that name.
        tabla.Merge(ds.TblOficinaMonitoreoBcp)

        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla
    End Sub

    ''' <summary>
    ''' Builds the licence line from a fixed product name, the localized Licencia word and
    ''' nombreEmpresa from the first row of the first table returned by LicenciaAdquirida; an empty
    ''' result fails at Rows(0).
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim strLicencia As String
        Dim daoConfiguracionEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        strLicencia = "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")
        Return strLicencia

    End Function

End Class
