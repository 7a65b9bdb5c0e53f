' Telerik report that shows, per risk category, average existing protection (PE) against residual
' risk (RR) for one company, study and monitoring run. The IdEmpresa, IdEstudio and IdMonitoreo
' properties copy each value into the matching report parameter, and both NeedDataSource handlers
' read them, so all three must be set before the report is processed. The report's own data source
' and the chart both come from the same CumplimientoXCategoriaAreaPromedio query. The chart draws
' two stacked series, PE colored per row and RR fixed. Shared functions give localized captions
' and names looked up by id for the report's text boxes.
Partial Public Class ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idEstudio As Integer
    Property IdEstudio As Integer
        Set(value As Integer)
            ' The report parameter is written before the field is stored, so a failed parameter
            ' lookup leaves _idEstudio unchanged.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
        Get
            Return _idEstudio
        End Get
    End Property

    Protected Sub InicializarEstudio(IdEstudio As Integer)
        ' Requires a report parameter named IdEstudio to exist on this report.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Private _idEmpresa As Integer
    Property IdEmpresa As Integer
        Set(value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
        Get
            Return _idEmpresa
        End Get
    End Property

    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        ' Requires a report parameter named IdEmpresa.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreo As Integer
    Property IdMonitoreo As Integer
        Set(value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
        Get
            Return _idMonitoreo
        End Get
    End Property

    Protected Sub InicializarMonitoreo(IdMonitoreo As Integer)
        ' Requires a report parameter named IdMonitoreo.
        Me.ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub


    ''' <summary>
    ''' Shared, so it needs no report instance; it resolves the company configuration service and
    ''' reads the name from the first loaded row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer) As String

        Dim gestor As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        gestor = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim diccEmpresas As LogicaNegocio.DsEmpresa = gestor.CargarEmpresa(IdEmpresa)

        ' Expects the load to return at least one row; with none, indexing row 0 throws.
        Return diccEmpresas.tblEmpresa(0).nombreEmpresa
    End Function


#Region "Funciones para inicializar los textbox con los datos de la licencia"

    ''' <summary>
    ''' These shared functions only return localized resource strings, so the captions follow the
    ''' current resource culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Public Shared Function NombreEstudioActual(IdEstudio As Integer) As String

        Dim gestor As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        gestor = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        ' Loads the study by id through the risk management stage-one service.
        Dim diccEstudios As LogicaNegocio.DsEstudio = gestor.CargarEstudio(IdEstudio)

        ' Expects at least one study row; the name comes from row 0.
        Return diccEstudios.TblEstudio(0).nombreEstudio
    End Function

#End Region

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo() As String
        Return My.Resources.Idioma.ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    ''' <summary>
    ''' The function name differs from the resource it returns, PorcCumplimiento.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    ''' <summary>
    ''' Returns the plural Categorias resource.
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' The parameter is untyped, so it is passed on as Object to the query.
    ''' </summary>
    Public Shared Function PE(ByVal porcentaje) As String
        Dim gestor As AccesoDatos.SistemaGestionRiesgos.IDaoProteccionExistenteRiesgoResidual
        gestor = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

        Dim diccPE As LogicaNegocio.DsProteccionRiesgo = Nothing

        Dim dataBase As AccesoDatos.IDataBase = Nothing

        ' The database handle is obtained outside the Try, so its Finally can always close it.
        dataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Try
            ' The query runs inside its own transaction on this handle: committed on success,
            ' rolled back on any exception, which is then rethrown unchanged.
            dataBase.BeginTran()
            diccPE = gestor.ConsultarDatosPorPorcentajePE(porcentaje, dataBase)
            dataBase.CommitTran()
        Catch
            dataBase.RollbackTran()
            Throw
        Finally
            dataBase.Close()
        End Try

        ' Returns the description of the first matching row, which the query must supply.
        Return diccPE.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function

    ''' <summary>
    ''' Builds the report's main data source each time the report is processed, using the three id
    ''' properties.
    ''' </summary>
    Private Sub ReporteRiesgoResidualYProteccionExistentePorCategoriaRiesgo_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource
        Dim daoEvaluacionCumplimiento As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento

        'se pone cero cuando no existe area*softwarecegurificado
        Dim dsEstudioAmenaza As LogicaNegocio.DsEstudioAmenaza = daoEvaluacionCumplimiento.CumplimientoXCategoriaAreaPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        ' The data source is set on the processing instance passed as sender, not on Me, so the
        ' values apply to this rendering run.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' A plain DataTable named "Table" receives the typed table's rows and schema through
        ' Merge; DataMember must match that name.
        Dim objetoTable As New DataTable("Table")

        objetoTable.Merge(dsEstudioAmenaza.TblEstudioAmenaza)
        processingReport.DataMember = "Table"
        processingReport.DataSource = objetoTable
        Dim gestor As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        gestor = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim diccEmpresas As LogicaNegocio.DsEmpresa
        diccEmpresas = gestor.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, so a company id with no row throws here.
        picLogo.Value = diccEmpresas.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Rebuilds both chart series on every processing run from the same averaged data the report
    ''' uses.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(sender As Object, e As EventArgs) Handles Chart1.NeedDataSource


        'centrar  leyenda 
        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        ' The legend is centered and then hidden, so the alignment has no visible effect while
        ' Visible stays False.
        Me.Chart1.Legend.Visible = False
        ' Deleting elements from the collection
        ' Reinitialize the data source
        Dim series As New Telerik.Reporting.Charting.ChartSeries

        ' Series and X axis items are cleared first so that repeated processing does not append
        ' duplicate bars or labels.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        series.Name = My.Resources.Idioma.ProteccionExistente
        ' With StackedBar100 each category's PE and RR items are scaled to fill 100 percent; for
        ' example promedioPE 30 and promedioRR 30 draw as a 50/50 bar, and 60 with 40 as 60/40.
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim daoEvaluacionCumplimiento As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        ' i indexes the item just added to the PE series; it starts at 0 and advances only in the
        ' four color cases.
        Dim i As Integer

        Dim dsEstudioAmenaza As DataSet = daoEvaluacionCumplimiento.CumplimientoXCategoriaAreaPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)

        For Each row As DataRow In dsEstudioAmenaza.Tables(0).Rows
            ' Each row adds one PE item with the average as both value and label, and one axis
            ' label below, so item k of both series lines up with axis item k.
            series.AddItem(row("promedioPE"), row("promedioPE"))
            ' The row's color name sets a gradient, from a main color to a darker second color,
            ' for that item; any other value keeps the series default fill.
            Select Case row("promedioColorPE")
                Case "amarillo" 'la proteccion
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                    series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                    i += 1
                Case "naranja" 'la protecdcion poca
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Orange
                    series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.OrangeRed
                    i += 1
                Case "verde" 'la proteccion
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                    series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                    i += 1
                Case "rojo" 'la proteccion muy poca 
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                    series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                    i += 1
            End Select
            ' The axis label is the category id, not its name.
            Me.Chart1.PlotArea.XAxis.AddItem(row("idCategoriaRiesgo"))
        Next

        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed manually at Y 5 with auto positioning and auto scale turned off, so
        ' the axis shows exactly the items added above.
        Me.Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Me.Chart1.PlotArea.XAxis.AutoScale = False
        Me.Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Me.Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        ' PE is added first, so it is drawn as the first segment of each stacked bar.
        Me.Chart1.Series.Add(series)

        ' A new series object is needed; reusing the one already added would change the PE series.
        series = New Telerik.Reporting.Charting.ChartSeries

        series.Name = My.Resources.Idioma.RiesgoResidual
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        ' RR items keep a single light fill rather than per-row colors.
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each row As DataRow In dsEstudioAmenaza.Tables(0).Rows
            ' Iterates the same rows in the same order as the PE loop, keeping each RR item paired
            ' with its category.
            series.AddItem(row("promedioRR"), row("promedioRR"))
        Next

        Me.Chart1.Series.Add(series)
    End Sub

    ''' <summary>
    ''' Builds the license footer text from the first row of the first table returned by
    ''' LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim gestor As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        gestor = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet

        dsLicencia = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The result is a fixed prefix, the localized license word, a space, then nombreEmpresa; &
        ' turns the row's Object value into text.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
