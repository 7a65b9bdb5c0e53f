' Builds a Telerik report of the risk-exposure monitoring history for one critical activity, with
' a column chart and a data table. Setting IdEmpresa or IdActividadCritica writes the value into
' the matching report parameter and then keeps it in a backing field. Both NeedDataSource handlers
' read IdActividadCritica and call the same monitoring-service query: one turns the rows into
' chart columns, the other binds them to the report as a table named "Table". The shared functions
' give localized captions and look up company, activity and licence names for the report's
' expressions. IdActividadCritica must be set before rendering, because both handlers depend on
' it.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReporteHistMonitBcpExpoRiesgoPorActividad
    Inherits Telerik.Reporting.Report

#Region "Propiedades"
    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the "IdEmpresa" parameter lookup
            ' throws, the field keeps its previous value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters.Item("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Gets the company configuration service from the service locator and returns the name from
    ''' the first row of the loaded company table.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim empresa As LogicaNegocio.DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)

        ' Row 0 is read with no count check, so an id that yields no rows raises an exception
        ' instead of returning text.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function


    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function


    Private _idActividadCritica As Integer
    Public Property IdActividadCritica As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            ' The same order as IdEmpresa applies: the "IdActividadCritica" report parameter is
            ' set first, then the field.
            InicializarActividad(value)
            _idActividadCritica = value
        End Set
    End Property


    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividad
    End Function


    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters.Item("IdActividadCritica").Value = IdActividadCritica
    End Sub

    ''' <summary>
    ''' Gets the continuity-plan service from the locator and returns the description from the first
    ''' row of the activity lookup. If the lookup returns no rows, indexing row 0 throws.
    ''' </summary>
    Public Shared Function NombreActividad(ByVal IdActividadCritica As Integer) As String
        Dim servicio As LogicaNegocio.BCP.IPlanContinuidadNegocio = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio), LogicaNegocio.BCP.IPlanContinuidadNegocio)
        Dim actividad As LogicaNegocio.DsActividadCritica = servicio.ConsultarActividadCriticaPorId(IdActividadCritica)

        Return actividad.TblActividadCritica(0).descripcionActividad
    End Function


    Public Shared Function ReporteHistoricoMonitoreoBcpPorActividadExpoRiesgo() As String
        Return My.Resources.Idioma.ReporteHistoricoMonitoreoBcpPorActividadExpoRiesgo
    End Function

    Public Shared Function Fecha() As String
        Return My.Resources.Idioma.Fecha
    End Function

    ''' <summary>
    ''' Gives the full weekday name, a two-digit day, the full month name and a four-digit year,
    ''' with names in the current culture. The chart's axis labels use a different, numeric format.
    ''' </summary>
    Public Shared Function Fecha(ByVal fechaMonitoreo As Date) As String
        Return fechaMonitoreo.ToString("dddd dd MMMM yyyy")
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function Monitoreo() As String
        Return My.Resources.Idioma.Monitoreos
    End Function


#End Region

    Public Sub New()
        Me.InitializeComponent()
       
    End Sub

    ''' <summary>
    ''' Rebuilds the single stacked-column series on every request, with one column per history row
    ''' and the legend hidden.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopRight
        Me.Chart1.Legend.Visible = False

        Dim cSeries As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and axis items first stops a repeated NeedDataSource call from
        ' doubling the columns and labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()


        cSeries.Name = My.Resources.Idioma.Monitoreos
        cSeries.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedColumn

        cSeries.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.TopCenter
        cSeries.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        cSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim servicio As LogicaNegocio.BCP.IMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)
        ' Runs the same query as the report-level handler, so each render asks the service twice.
        Dim historicoMonitoreos As LogicaNegocio.DsHistoricoMonitoreo = servicio.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(IdActividadCritica)

        ' Each row adds one column and one axis label in the order the service returns them, so
        ' column i lines up with label i.
        For Each historico As LogicaNegocio.DsHistoricoMonitoreo.TblHistoricoMonitoreoRow In historicoMonitoreos.TblHistoricoMonitoreo
            cSeries.AddItem(Convert.ToDouble(historico.valorExpoRiesgo))
            Me.Chart1.PlotArea.XAxis.AddItem(historico.fechaMonitoreo.ToString("dd/MM/yyyy"))
        Next

        ' colors1 and colors2 are read at the same index, so each column gets a main and a second
        ' fill colour from one pair.
        Dim contColor As Integer = 0
        Dim colors1() As System.Drawing.Color = {System.Drawing.Color.DarkCyan, _
                                                 System.Drawing.Color.Maroon, _
                                                  System.Drawing.Color.Purple, _
                                                  System.Drawing.Color.DarkRed, _
                                                  System.Drawing.Color.Khaki, _
                                                  System.Drawing.Color.DodgerBlue, _
                                                  System.Drawing.Color.DarkMagenta, _
                                                  System.Drawing.Color.MediumVioletRed, _
                                                  System.Drawing.Color.SeaGreen}
        Dim colors2() As System.Drawing.Color = {System.Drawing.Color.MediumAquamarine, _
                                                 System.Drawing.Color.Chocolate, _
                                                  System.Drawing.Color.MediumPurple, _
                                                  System.Drawing.Color.Red, _
                                                  System.Drawing.Color.FloralWhite, _
                                                  System.Drawing.Color.DeepSkyBlue, _
                                                  System.Drawing.Color.Orchid, _
                                                  System.Drawing.Color.MediumOrchid, _
                                                  System.Drawing.Color.LightSeaGreen}



        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In cSeries.Items
            ' The index goes back to 0 after 8, so the nine pairs repeat. For example, the 10th
            ' column reuses the first pair, DarkCyan with MediumAquamarine.
            If contColor > 8 Then
                contColor = 0
            End If
            item.Appearance.FillStyle.MainColor = colors1(contColor)
            item.Appearance.FillStyle.SecondColor = colors2(contColor)

            contColor = contColor + 1
        Next


        ' With AutoScale off, the axis shows the date labels added above instead of generated
        ' numeric ticks.
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.Series.Add(cSeries)
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
    End Sub

    Private Sub ReporteHistMonitBcpExpoRiesgoPorActividad_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicio As LogicaNegocio.BCP.IMonitoreoBcp = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), LogicaNegocio.BCP.IMonitoreoBcp)
        Dim historicoMonitoreos As LogicaNegocio.DsHistoricoMonitoreo = servicio.ConsultarHistoricoMonitoreosExpoRiesgoPorActividadClave(Me.IdActividadCritica)


        ' The sender is the processing instance of the report, and the data has to be attached to
        ' it rather than to this definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' Assign the DataMember value to the Report "Table" arbitrary name.
        processingReport.DataMember = "Table"

        ' Merge copies the schema and rows into a new table whose name, "Table", matches the
        ' DataMember set above.
        Dim table As New System.Data.DataTable("Table")
        table.Merge(historicoMonitoreos.TblHistoricoMonitoreo)
        processingReport.DataSource = table
    End Sub


    ''' <summary>
    ''' Reads the licensed company's name through DaoEmpresa, taking column nombreEmpresa from the
    ''' first row of the first result table. It builds the text from the fixed product name, the ®
    ''' sign (ChrW(174)), the localized licence caption and that name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim licenciaAdquirida As Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        'Regresar texto Licencia: Empresa que actualmente esta usand el sistema
        Return "ControlRisk" & ChrW(174) & ", " & My.Resources.Idioma.Licencia & " " & licenciaAdquirida.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
