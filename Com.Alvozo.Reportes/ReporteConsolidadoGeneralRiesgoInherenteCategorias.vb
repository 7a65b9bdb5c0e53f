' Builds a Telerik report of consolidated inherent risk per risk category, either for one company
' as a whole or for one process type within it. Callers set IdEmpresa and IdTipoProceso; each
' setter copies the value into a report parameter and a field. When rendered, the report's
' NeedDataSource handler and the two chart handlers each query the consolidated risk service again
' with those fields. A nonzero IdTipoProceso picks the per-process-type query, and zero picks the
' general one. The shared functions supply localized captions, the title, the company name and the
' license line for the report's expressions.
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteConsolidadoGeneralRiesgoInherenteCategorias
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing the data source at construction lets the NeedDataSource handler below supply
        ' the data when the report is processed.
        Me.DataSource = Nothing

    End Sub
    Private _idEmpresa As Integer
    Private _idTipoProceso As Integer
    ''' <summary>
    ''' The setter writes the report parameter before the field, so expressions bound to the
    ''' parameter and the data handlers reading the field see the same company.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Zero here means "all process types". Every handler tests this value as a Boolean, where any
    ''' nonzero integer counts as True.
    ''' </summary>
    Public Property IdTipoProceso() As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoProceso(ByVal IdTipoProceso As Integer)
        Me.ReportParameters("IdTipoProceso").Value = IdTipoProceso
    End Sub

    ''' <summary>
    ''' Takes the name from the first company row, so the company must exist and return at least one
    ''' row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioEmpresaTemp As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresaTemp As DsEmpresa = ServicioEmpresaTemp.CargarEmpresa(IdEmpresa)
        Return empresaTemp.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    Public Shared Function ValorRI() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function Categorias() As String
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Chooses the report title. For a nonzero id it loads the macroprocess type and formats the
    ''' first row's NOMBRETIPO into the per-type title. For zero it returns the general title
    ''' without a service call.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteCategorias(ByVal IdTipoProceso As Integer) As String

        Try

            If IdTipoProceso Then

                Dim servicio As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim dsMacroproceso As DsTipoMacroproceso
                Dim tipoProceso As String
                dsMacroproceso = servicio.CargarTipoMacroproceso(IdTipoProceso)
                tipoProceso = dsMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO

                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteCategorias, tipoProceso)

            Else

                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteCategorias

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Supplies the detail rows. It runs the same query as the charts, so the table and both charts
    ''' show the same category set for the current company and process type.
    ''' </summary>
    Private Sub ReporteConsolidadoGeneralRiesgoInherenteCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim consolidadoServicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsRiesgoInherente As DsCategoriaRiesgo
        ' Data is attached to the processing instance passed in as sender, not to the report
        ' definition, so each render gets its own rows.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim valuesData As New DataTable("Table")

        If IdTipoProceso Then

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(IdTipoProceso, IdEmpresa)

        Else

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(IdEmpresa)

        End If

        ' Merging into an empty table copies both the schema and the rows of TblCategoriaRiesgo
        ' under the fixed name "Table", which the DataMember line relies on.
        valuesData.Merge(dsRiesgoInherente.TblCategoriaRiesgo)
        processingReport.DataMember = "Table" 'On the report level we specify as datamember a constant name which we know will be present in the result data 
        processingReport.DataSource = valuesData

    End Sub

    ''' <summary>
    ''' Draws one bar per category showing valorRiesgoInherente. Each bar is coloured by its row's
    ''' colorNivel, and a matching x-axis label is built from the category description. Series and
    ''' axis items are cleared first so that a repeated render does not stack bars from a previous
    ''' pass.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        ' These fill colours are the series default. They stay on any bar whose colorNivel is not
        ' one of the three recognised values.
        Dim series As New Telerik.Reporting.Charting.ChartSeries()
        series.Name = "Categorias"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.GreenYellow
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        Dim etiqueta As String
        Dim consolidadoServicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsRiesgoInherente As DsCategoriaRiesgo

        If IdTipoProceso Then

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(IdTipoProceso, IdEmpresa)

        Else

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(IdEmpresa)

        End If

        Dim truncated As String
        Dim idx As Integer = 0
        Dim ini As Integer
        Dim txtDescripcion As String
        Dim arrDescripcion As String()
        ' Bars and axis labels are added in the same row order, so the nth label sits under the
        ' nth bar.
        For Each row As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsRiesgoInherente.TblCategoriaRiesgo.Rows

            series.AddItem(row.valorRiesgoInherente)
            ' idx must point at the bar just added. It advances once per row, whatever its colour.
            If row.colorNivel = "rojo" Then

                series.Item(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                series.Item(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                idx += 1

            ElseIf row.colorNivel = "amarillo" Then

                series.Item(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                series.Item(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                idx += 1

            ElseIf row.colorNivel = "verde" Then

                series.Item(idx).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                series.Item(idx).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                idx += 1

            Else
                idx += 1
            End If

            ' The label is built from at most the first four space-separated tokens of the
            ' description. Only tokens longer than four characters are kept, each cut to its first
            ' four characters. For example, "Riesgos de Seguridad Fisica" gives " Ries Segu Fisi".
            ' "de" is dropped, and the result keeps a leading space.
            etiqueta = ""
            txtDescripcion = row.descripcionCategoria
            arrDescripcion = Split(txtDescripcion, " ")

            For ini = 0 To (arrDescripcion.Length - 1) Step 1

                If arrDescripcion(ini) <> "" Then

                    ' The index counts raw tokens, so empty tokens from repeated spaces still use
                    ' up one of the four positions. Tokens of exactly four characters are dropped,
                    ' not kept whole.
                    If ini < 4 Then

                        If arrDescripcion(ini).Count > 4 Then

                            truncated = arrDescripcion(ini).Remove(4)
                            etiqueta = etiqueta & " " & truncated

                        End If

                    End If

                End If

            Next

            Chart1.PlotArea.XAxis.AddItem(etiqueta)

        Next
        ' With automatic placement off, the labels sit at a fixed offset of 20 and are rotated 290
        ' degrees so that many categories fit under the bars.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Shown
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        ' The series is attached only after all items and colours are set, so the chart receives
        ' it complete.
        Chart1.Series.Add(series)

    End Sub

    ''' <summary>
    ''' Builds the same category axis as Chart1 but plots TotalAmenazas. Every bar uses the single
    ''' light-blue series fill, with no per-level colouring.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart2.Legend.Visible = False
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()
        Dim series As New Telerik.Reporting.Charting.ChartSeries()
        series.Name = "Categorias"
        series.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        series.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        series.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomRight
        series.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside
        Dim etiqueta As String
        Dim consolidadoServicio As IConsolidadoRiesgoInherente = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim dsRiesgoInherente As DsCategoriaRiesgo
        If IdTipoProceso Then

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorCategoria(IdTipoProceso, IdEmpresa)

        Else

            dsRiesgoInherente = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorCategoria(IdEmpresa)

        End If

        Dim truncated As String
        Dim ini As Integer
        Dim txtDescripcion As String
        Dim arrDescripcion As String()
        ' The label rules are the same as in Chart1, so both charts show identical category labels
        ' in the same order.
        For Each row As DsCategoriaRiesgo.TblCategoriaRiesgoRow In dsRiesgoInherente.TblCategoriaRiesgo.Rows

            series.AddItem(row.TotalAmenazas)
            etiqueta = ""
            txtDescripcion = row.descripcionCategoria
            arrDescripcion = Split(txtDescripcion, " ")

            For ini = 0 To (arrDescripcion.Length - 1) Step 1

                If arrDescripcion(ini) <> "" Then

                    If ini < 4 Then

                        If arrDescripcion(ini).Count > 4 Then

                            truncated = arrDescripcion(ini).Remove(4)
                            etiqueta = etiqueta & " " & truncated

                        End If

                    End If

                End If

            Next

            Chart2.PlotArea.XAxis.AddItem(etiqueta)

        Next
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Shown
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart2.Series.Add(series)

    End Sub

    ''' <summary>
    ''' Builds the license footer from the first row's nombreEmpresa column of the first table
    ''' returned by the DAO's LicenciaAdquirida. That table must contain at least one row for the
    ''' given company.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioConfig As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoConfig As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dtsLicencia As DataSet
        dtsLicencia = daoConfig.LicenciaAdquirida(IdEmpresa)
        ' The concatenation combines a fixed product prefix, the localized license word and the
        ' licensee name from the data set.
        Return ("ControlRisk®, " & My.Resources.Idioma.Licencia & " ") & dtsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
