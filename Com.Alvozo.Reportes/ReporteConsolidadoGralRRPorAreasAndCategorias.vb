' Builds a consolidated residual-risk report grouped by area and category, with one data table and
' two bar charts. Setting IdEmpresa or IdTipoMacroproceso also writes the value into the report
' parameter of the same name, while IdArea is only kept in its field. The report's NeedDataSource
' handler and both chart handlers each run the same query against the residual-risk consolidation
' service, which they get from the service locator: a zero IdTipoMacroproceso selects the general
' query by company and area, and any other value selects the query filtered by process type. The
' shared functions return localized captions, the company name, the title and the license line.
Partial Public Class ReporteConsolidadoGralRRPorAreasAndCategorias
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idArea As Integer
    Private _idTipoMacroproceso As Integer

    Public Sub New()
        InitializeComponent()
        ' The DataSource is cleared so that the NeedDataSource handler below is raised at render
        ' time and fills the report from the current Id values.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so if the parameters collection
            ' has no "IdEmpresa" entry the setter throws and the field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdArea() As Integer
        Get
            Return _idArea
        End Get
        Set(ByVal value As Integer)
            ' Unlike the other two setters, this one does not touch ReportParameters; the area
            ' reaches the queries only through this field.
            _idArea = value
        End Set
    End Property

    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            ' The same order as IdEmpresa applies: the parameter write happens first and can throw
            ' before the field changes.
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Takes the first row of the loaded company table, so a company id that returns no rows makes
    ''' the indexer fail instead of returning an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim EmpresaActual As LogicaNegocio.DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        Return EmpresaActual.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function CategoriaRiesgo() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function PorcentajePe() As String
        Return My.Resources.Idioma.PorcentajePE
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.PorcentajeRR
    End Function

    Public Shared Function PE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function RR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Categorias() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Builds the report title: with a non-zero process type it loads that type and inserts its
    ''' NOMBRETIPO into the per-type template through String.Format, and with zero it returns the
    ''' fixed general title.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualAreasCategorias(ByVal IdTipoMacroproceso) As String

        If IdTipoMacroproceso <> 0 Then
            Dim configEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
            configEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
            Dim nombretipo As String
            Dim TMCargado As LogicaNegocio.DsTipoMacroproceso = configEmpresa.CargarTipoMacroproceso(IdTipoMacroproceso)
            ' Only the first returned row is read; an unknown type id with no rows fails here.
            nombretipo = TMCargado.TblTipoMacroproceso(0).NOMBRETIPO
            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoria, _
                                 nombretipo)
        Else
            Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualAreasCategorias
        End If
    End Function

    Private Sub ReporteConsolidadoGralRRPorAreasAndCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim consolidado As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        consolidado = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        ' Data is attached to the processing instance passed as sender, not to this definition
        ' object, so each render gets its own table.
        Dim ProcessingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim Tabla As New System.Data.DataTable("Table")

        Dim Datos As LogicaNegocio.DsRiesgoAmenazaEstudio
        If IdTipoMacroproceso <> 0 Then
            Dim parametros As New LogicaNegocio.DsRiesgoAmenazaEstudio
            ' The query takes its filters from a one-row typed dataset, so a blank row is added
            ' first and then its company, area and type columns are filled.
            parametros.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(parametros.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            parametros.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            parametros.TblRiesgoAmenazaEstudio(0).idArea = IdArea
            parametros.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(parametros)
        Else
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(IdEmpresa, IdArea)
        End If
        ' Merge copies the service's rows into a fresh table named "Table", which is the name used
        ' as DataMember on the next line.
        Tabla.Merge(Datos.TblRiesgoAmenazaEstudio)
        ProcessingReport.DataMember = "Table"
        ProcessingReport.DataSource = Tabla

    End Sub

    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart2.Legend.Visible = False

        Dim barSerie As New Telerik.Reporting.Charting.ChartSeries
        ' Series and axis items are cleared first so that a second render does not add bars and
        ' labels on top of the earlier ones.
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        ' A plain stacked bar with a single series shows one bar per category, sized by that
        ' category's threat count.
        barSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        barSerie.Appearance.FillStyle.MainColor = Color.LightBlue
        barSerie.Appearance.FillStyle.SecondColor = Color.Blue
        barSerie.Appearance.LabelAppearance.Position.AlignedPosition = _
            Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        barSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim etiqueta As String
        Dim consolidado As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        consolidado = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim Datos As LogicaNegocio.DsRiesgoAmenazaEstudio
        If IdTipoMacroproceso <> 0 Then
            Dim parametros As New LogicaNegocio.DsRiesgoAmenazaEstudio
            parametros.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(parametros.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            parametros.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            parametros.TblRiesgoAmenazaEstudio(0).idArea = IdArea
            parametros.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(parametros)
        Else
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(IdEmpresa, IdArea)
        End If

        ' Each row adds one bar and one X-axis label, so bars and labels stay aligned by position.
        For Each row As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In Datos.TblRiesgoAmenazaEstudio


            barSerie.AddItem(CDbl(row.TotalAmenazas))
            etiqueta = ""
            Dim categoriaCargada As String = row.descripcionCategoria
            Dim s As String
            Dim strvar() As String


            ' The label abbreviates the category: of the first four space-separated tokens, only
            ' those longer than four characters are kept, cut to four characters and joined with a
            ' leading space. For example, "Riesgos de Seguridad Fisica" gives " Ries Segu Fisi",
            ' with "de" dropped.
            strvar = Split(categoriaCargada, " ")

            Dim i As Integer
            For i = 0 To strvar.Length - 1
                If Not (strvar(i) = "") Then
                    ' The index counts empty tokens too, so doubled spaces use up some of the four
                    ' positions.
                    If i < 4 Then
                        If strvar(i).Count > 4 Then
                            s = strvar(i).Remove(4)
                            etiqueta = etiqueta & " " & s
                        End If
                    End If
                End If

            Next
            Chart2.PlotArea.XAxis.AddItem(etiqueta)
        Next
        Chart2.PlotArea.XAxis.AutoScale = False

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        ' Labels are placed by hand at a fixed vertical offset and rotated 290 degrees so that
        ' several abbreviated labels fit under narrow bars.
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

        Chart2.Series.Add(barSerie)

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        Chart1.Legend.Visible = False

        Dim barSerie As New Telerik.Reporting.Charting.ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' Both series on this chart use StackedBar100, so each category bar is scaled to 100
        ' percent and split between the protection (PE) share and the residual-risk (RR) share
        ' added later.
        barSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        barSerie.Appearance.LabelAppearance.Position.AlignedPosition = _
            Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        barSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim etiqueta As String

        Dim consolidado As LogicaNegocio.ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        consolidado = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim Datos As LogicaNegocio.DsRiesgoAmenazaEstudio
        If IdTipoMacroproceso <> 0 Then
            Dim parametros As New LogicaNegocio.DsRiesgoAmenazaEstudio
            parametros.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(parametros.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            parametros.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            parametros.TblRiesgoAmenazaEstudio(0).idArea = IdArea
            parametros.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoria(parametros)
        Else
            Datos = consolidado.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoria(IdEmpresa, IdArea)
        End If
        ' serie holds the index of the item just added, so the fill colour below applies to this
        ' row's bar; it is advanced inside each colour band.
        Dim serie As Integer = 0

        For Each row As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In Datos.TblRiesgoAmenazaEstudio
            barSerie.AddItem(row.porcentajePE)
            ' Colour bands by PE percentage: below 40 is red, 40 up to under 80 is yellow, and 80
            ' up to 100.01 is green. For example, 35 gives red, 40 gives yellow, 80 gives green
            ' and 100 gives green.
            If row.porcentajePE < 40 Then
                barSerie(serie).Appearance.FillStyle.MainColor = Color.Red
                barSerie(serie).Appearance.FillStyle.SecondColor = Color.DarkRed
                barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                serie += 1
            ElseIf 39 < row.porcentajePE And row.porcentajePE < 80 Then
                barSerie(serie).Appearance.FillStyle.MainColor = Color.Yellow
                barSerie(serie).Appearance.FillStyle.SecondColor = Color.Gold
                barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                serie += 1
            ElseIf 79 < row.porcentajePE And row.porcentajePE < 100.01 Then
                barSerie(serie).Appearance.FillStyle.MainColor = Color.LightGreen
                barSerie(serie).Appearance.FillStyle.SecondColor = Color.Green
                barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                serie += 1
            End If
            etiqueta = ""
            Dim categoriaCargada As String = row.descripcionCategoria
            Dim s As String
            Dim strvar() As String


            strvar = Split(categoriaCargada, " ")
            Dim i As Integer

            For i = 0 To strvar.Length - 1
                If Not (strvar(i) = "") Then
                    If i < 4 Then
                        If strvar(i).Count > 4 Then
                            s = strvar(i).Remove(4)
                            etiqueta = etiqueta & " " & s
                        End If
                    End If
                End If

            Next

            ' The label is built the same way as on the throughput chart and is added in row
            ' order, so it lines up with the PE bar at the same position.
            Chart1.PlotArea.XAxis.AddItem(etiqueta)
        Next

        ' The PE series is added before the RR series is built, so PE forms the first segment of
        ' each stacked bar.
        Chart1.Series.Add(barSerie)

        ' The RR series reuses the same variable with neutral colours and reads the same Datos
        ' rows in the same order, so each RR value stacks on the PE value of the same category.
        barSerie = New Telerik.Reporting.Charting.ChartSeries
        barSerie.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar100
        barSerie.Appearance.FillStyle.MainColor = Color.Snow
        barSerie.Appearance.FillStyle.SecondColor = Color.AliceBlue
        barSerie.Appearance.LabelAppearance.Position.AlignedPosition = _
            Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        barSerie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        barSerie.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        For Each row As LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In Datos.TblRiesgoAmenazaEstudio
            barSerie.AddItem(row.porcentajeRR)
        Next


        ' X-axis settings repeat those of the other chart so that both show the same rotated,
        ' hand-positioned category labels.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(barSerie)



    End Sub

    ''' <summary>
    ''' Reads the company name for the license line directly from the data-access object, taking
    ''' column "nombreEmpresa" from the first row of the first table, and prefixes it with fixed
    ''' text and the localized license word. It fails if the query returns no table or no row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim datos = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datos.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
