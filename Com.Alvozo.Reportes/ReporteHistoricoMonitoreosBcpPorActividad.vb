' Builds a report of the monitoring history for one critical activity, shown as a table and as a
' line chart. The report's data handler and the chart's data handler each query the monitoring
' service separately, both using the stored activity id. Callers must therefore set
' IdActividadCritica and IdEmpresa before rendering. Setting those properties also copies each
' value into the report parameter of the same name. The shared functions return localized labels
' or look up display names by id.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Partial Public Class ReporteHistoricoMonitoreosBcpPorActividad
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field. If the parameter lookup fails, the
            ' stored id keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicioConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogicaNegocio.DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads row 0 without checking the row count, so an id that loads no company raises an
        ' exception instead of returning text.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function


    ''' <summary>
    ''' These label functions return strings from the Idioma resources, resolved for the resource
    ''' culture in effect at render time.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Private _idActividadCritica As Integer
    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            ' Same order as IdEmpresa: the parameter is set first, then the field that both data
            ' handlers read.
            InicializarActividad(value)
            _idActividadCritica = value
        End Set
    End Property

    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividad
    End Function

    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub


    Public Shared Function NombreActividad(ByVal IdActividadCritica As Integer) As String
        Dim servicioPlanContinuidad As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio
        Dim dsActividadCritica As Com.Alvozo.LogicaNegocio.DsActividadCritica
        servicioPlanContinuidad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        dsActividadCritica = servicioPlanContinuidad.ConsultarActividadCriticaPorId(IdActividadCritica)
        ' Returns the description of the first row, so an unknown id with an empty table throws.
        Return dsActividadCritica.TblActividadCritica(0).descripcionActividad
    End Function

    Public Shared Function ReporteHistoricoMonitoreoBcpPorActividad() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorActividad
    End Function

    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function

    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        ' The day and month names follow the current culture, for example a full weekday name, a
        ' two-digit day, the month name and a four-digit year.
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Sub New()
        ' This call is required by the report designer.
        InitializeComponent()
        ' Add any constructor code after InitializeComponent call.

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, _
                                         ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = 512
        Chart1.Legend.Visible = True
        Dim proteccion As New Telerik.Reporting.Charting.ChartSeries
        ' Clearing the series and X-axis items first keeps points from piling up if the handler
        ' runs more than once on the same chart.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        proteccion.Name = My.Resources.Idioma.ProteccionExistente
        proteccion.Type = Telerik.Reporting.Charting.ChartSeriesType.Line
        proteccion.Appearance.FillStyle.MainColor = System.Drawing.Color.YellowGreen
        proteccion.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

        proteccion.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Dim servicioMonitoreo As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp
        Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
        servicioMonitoreo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        dsHistoricoMonitoreo = servicioMonitoreo.ConsultarHistoricoMonitoreosPorActividadClave(IdActividadCritica)

        ' One pass adds a protection point, labelled with its own value, plus the matching date
        ' label. Point n of each series therefore sits over date n.
        For Each historicoMonitoreoRow As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            proteccion.AddItem(Convert.ToDouble(historicoMonitoreoRow.proteccionExistenteMonitoreo), CStr(historicoMonitoreoRow.proteccionExistenteMonitoreo))
            Chart1.PlotArea.XAxis.AddItem(historicoMonitoreoRow.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        Dim riesgo As New Telerik.Reporting.Charting.ChartSeries
        riesgo.Name = My.Resources.Idioma.RiesgoResidual
        riesgo.Type = Telerik.Reporting.Charting.ChartSeriesType.Line
        riesgo.Appearance.FillStyle.MainColor = System.Drawing.Color.Red
        riesgo.Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed

        riesgo.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        ' This second pass walks the same table in the same order, so each residual-risk point
        ' lines up with the date labels added above.
        For Each historicoMonitoreoRow As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In dsHistoricoMonitoreo.TblHistoricoMonitoreo
            riesgo.AddItem(Convert.ToDouble(historicoMonitoreoRow.riesgoResidualMonitoreo), CStr(historicoMonitoreoRow.riesgoResidualMonitoreo))
        Next

        ' Auto-scaling is turned off so the axis shows the date labels added by hand instead of
        ' generated ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.Series.Add(proteccion)
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]

        Chart1.Series.Add(riesgo)
    End Sub

    Private Sub ReporteHistoricoMonitoreosBcpPorActividad_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
        Dim servicioMonitoreo As Com.Alvozo.LogicaNegocio.BCP.IMonitoreoBcp
        Dim dsHistoricoMonitoreo As Com.Alvozo.LogicaNegocio.DsHistoricoMonitoreo
        servicioMonitoreo = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        ' The query runs again here, independently of the chart, and uses the field rather than
        ' the report parameter value.
        dsHistoricoMonitoreo = servicioMonitoreo.ConsultarHistoricoMonitoreosPorActividadClave(IdActividadCritica)

        ' Assign the dataset data.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table As New System.Data.DataTable("Table")
        ' Merging into an empty table copies both the schema and the rows. The result is a
        ' standalone table named "Table", which DataMember then selects.
        table.Merge(dsHistoricoMonitoreo.TblHistoricoMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servicio = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim conjuntoDeDatos = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The text is a fixed prefix, then the localized licence word, a space, and nombreEmpresa
        ' from the first row of the first table. Indexing row 0 throws if the query returns no
        ' rows.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia + " " & conjuntoDeDatos.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
