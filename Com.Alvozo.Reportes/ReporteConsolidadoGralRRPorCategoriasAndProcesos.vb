' Builds a Telerik report of consolidated residual risk by category and process for one company,
' optionally narrowed to one macroprocess type. The IdEmpresa and IdTipoMacroproceso setters copy
' their values into report parameters, while IdCategoriaRiesgo is only read by the data handlers.
' The report's own NeedDataSource handler and the two chart handlers each query the
' consolidated-risk service separately, using the same branch. A nonzero IdTipoMacroproceso sends
' a one-row query dataset to the per-type query, and zero calls the general query with company and
' category. Set the three ids before rendering, since every handler reads them; the shared
' functions supply localized captions, the title and the company name to report expressions.
Imports System.ComponentModel
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Resources

Partial Public Class ReporteConsolidadoGralRRPorCategoriasAndProcesos



#Region "Atributos"
    Private _idEmpresa As Integer

    ''' <summary>
    ''' The setter writes the "IdEmpresa" report parameter before storing the field, so the
    ''' parameter and the property hold the same value; a parameter of that name must exist in the
    ''' report definition.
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

    Private _idCategoriaRiesgo As Integer

    ''' <summary>
    ''' Has no matching report parameter; its only use is as a filter passed to both
    ''' consolidated-risk queries.
    ''' </summary>
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            _idCategoriaRiesgo = value
        End Set
    End Property

    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Zero selects the general query and general title, and any other value selects the per-type
    ''' query and a title naming that type; the setter also updates the "IdTipoMacroproceso" report
    ''' parameter.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMacroproceso(value)
            _idTipoMacroproceso = value
        End Set
    End Property

#End Region


#Region "Constructor"
    Public Sub New()
        ' Required for telerik Reporting designer support
        InitializeComponent()
        ' Leaving the definition's DataSource empty makes Telerik raise NeedDataSource at render
        ' time, so the handlers below supply the data.
        DataSource = Nothing


    End Sub
#End Region

#Region "Metodos"
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Loads the company dataset and returns the name from its first row, so the id must match at
    ''' least one company; with no declared return type the result is typed Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmp As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim empresa As DsEmpresa

        empresa = servicioEmp.CargarEmpresa(IdEmpresa)

        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These shared functions return strings from the Idioma resource, which resolve against the
    ''' current UI culture, so the report's captions follow the user's language.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Proceso() As String
        Return My.Resources.Idioma.Proceso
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

    ''' <summary>
    ''' The parameter is untyped, so it arrives as Object and the comparison with zero is
    ''' late-bound. For a nonzero id the type's name from the first returned row is formatted into
    ''' the per-type title template; for zero the general title is returned unchanged.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesos(ByVal IdTipoMacroproceso) As String


        If IdTipoMacroproceso <> 0 Then
            Dim servicioEmp As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
            Dim NombreTipo As String
            Dim dsTipo As DsTipoMacroproceso = servicioEmp.CargarTipoMacroproceso(IdTipoMacroproceso)
            NombreTipo = dsTipo.TblTipoMacroproceso(0).NOMBRETIPO

            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProceso, NombreTipo)
        Else
            Return (My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesos)
        End If
    End Function

    ''' <summary>
    ''' Draws one plain bar per result row, sized by TotalAmenazas. Series and x-axis items are
    ''' cleared first so that a repeated render does not append to earlier bars and labels.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource

        Chart2.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Right
        Chart2.Legend.Visible = False

        Dim serie As Charting.ChartSeries
        serie = New Charting.ChartSeries
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()


        serie.Type = Charting.ChartSeriesType.Bar


        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Left
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim servicioConsolidado As IConsolidadoRiesgoResidual
        servicioConsolidado = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)

        Dim empresa As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        Dim nuevaAmenaza As String
        Dim nuevaSplit As String
        Dim i As Integer
        Dim splits() As String
        Dim listaOriginal As DsRiesgoAmenazaEstudio

        ' The per-type query takes a dataset rather than arguments, so a single row carrying
        ' company, type and category ids is built as the request.
        If (IdTipoMacroproceso <> 0) Then
            listaOriginal = New DsRiesgoAmenazaEstudio
            listaOriginal.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(listaOriginal.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idEmpresa = IdEmpresa
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso = IdTipoMacroproceso
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idCategoriaRiesgo = IdCategoriaRiesgo
            listaOriginal = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(listaOriginal)
        Else
            listaOriginal = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(IdEmpresa, IdCategoriaRiesgo)
        End If


        ' Each row adds exactly one bar and one axis label, keeping bar index and label index
        ' aligned.
        For Each empresa In listaOriginal.TblRiesgoAmenazaEstudio
            serie.AddItem(CType(empresa.TotalAmenazas, Double))

            nuevaAmenaza = ""
            nuevaSplit = empresa.nombreEstudio

            ' Abbreviates the study name. Only the first four space-separated pieces are
            ' considered, and of those only words longer than four characters are kept, cut to
            ' four characters and each prefixed by a space. Example: "Gestion de Recursos Humanos
            ' Externos" gives " Gest Recu Huma": "de" is too short and "Externos" is at index 4.
            ' Empty pieces from double spaces still use up an index, and a name with no qualifying
            ' word yields an empty label.
            splits = Split(nuevaSplit, " ")
            For i = 0 To splits.Length - 1
                If (splits(i) <> "") Then
                    If i < 4 Then
                        If splits(i).Count > 4 Then
                            nuevaSplit = splits(i).Remove(4)
                            nuevaAmenaza = nuevaAmenaza & " " & nuevaSplit
                        End If
                    End If


                End If
            Next


            Chart2.PlotArea.XAxis.AddItem(nuevaAmenaza)
        Next

        ' Labels are placed manually: autoscaling is off, each label is offset 20 on Y and rotated
        ' 290 degrees, so long abbreviations slant and do not overlap.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Bottom
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(20, Single)
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(290.0, Single)
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart2.Series.Add(serie)


    End Sub


    ''' <summary>
    ''' Builds a stacked bar chart with two series over the same rows: the porcentajePE series,
    ''' coloured per bar by band, and then the porcentajeRR series stacked with it.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim serie As Charting.ChartSeries
        serie = New Charting.ChartSeries
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()


        serie.Type = Charting.ChartSeriesType.StackedBar


        serie.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Left
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto


        Dim servicioConsolidado As IConsolidadoRiesgoResidual
        servicioConsolidado = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)

        Dim empresa As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow
        Dim nuevaAmenaza As String
        Dim nuevaSplit As String
        Dim i As Integer
        Dim splits() As String
        Dim listaOriginal As DsRiesgoAmenazaEstudio

        ' Same query branch as Chart2 and the report handler; each handler calls the service on
        ' its own.
        If (IdTipoMacroproceso <> 0) Then
            listaOriginal = New DsRiesgoAmenazaEstudio
            listaOriginal.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(listaOriginal.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idEmpresa = IdEmpresa
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso = IdTipoMacroproceso
            listaOriginal.TblRiesgoAmenazaEstudio.Item(0).idCategoriaRiesgo = IdCategoriaRiesgo
            listaOriginal = servicioConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(listaOriginal)
        Else
            listaOriginal = servicioConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(IdEmpresa, IdCategoriaRiesgo)
        End If


        ' count is the index used to colour an item and advances only when one of the three bands
        ' matches.
        Dim count As Integer
        count = 0

        For Each empresa In listaOriginal.TblRiesgoAmenazaEstudio
            serie.AddItem(empresa.porcentajePE)
            ' The bands test in order: below 40 is red; 40 up to just under 80 is yellow; 80 up to
            ' 100.01 is green. Example: 39.5 is red, because the first test already holds; 79.5 is
            ' yellow; 80 is green. Negative values also fall in the red band.
            If empresa.porcentajePE < 40 Then
                serie.Item(count).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serie.Item(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            ElseIf empresa.porcentajePE > 39 And empresa.porcentajePE < 80 Then
                serie.Item(count).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serie.Item(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            ElseIf empresa.porcentajePE > 79 And empresa.porcentajePE < 100.01 Then
                serie.Item(count).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serie.Item(count).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                count = count + 1
            End If


            ' Same four-word, four-character label abbreviation as in Chart2, so both charts show
            ' identical x-axis labels.
            nuevaAmenaza = ""
            nuevaSplit = empresa.nombreEstudio

            splits = Split(nuevaSplit, " ")
            For i = 0 To splits.Length - 1
                If (splits(i) <> "") Then
                    If i < 4 Then
                        If splits(i).Count > 4 Then
                            nuevaSplit = splits(i).Remove(4)
                            nuevaAmenaza = nuevaAmenaza & " " & nuevaSplit
                        End If
                    End If


                End If
            Next


            Chart1.PlotArea.XAxis.AddItem(nuevaAmenaza)
        Next

        ' The percentage series is added to the chart before the second series is built, so the
        ' two series are stacked in that order.
        Chart1.Series.Add(serie)


        ' A new series object is needed; reusing the one already added would change the series
        ' just placed on the chart.
        serie = New Charting.ChartSeries
        serie.Type = Charting.ChartSeriesType.StackedBar


        serie.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        serie.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Left
        serie.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serie.Appearance.LabelAppearance.LabelLocation = Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto



        ' Adds one porcentajeRR item per row in the same order as the first loop, so each stacked
        ' pair lines up with its label.
        For Each empresa In listaOriginal.TblRiesgoAmenazaEstudio
            serie.AddItem(empresa.porcentajeRR)

        Next
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Charting.Styles.AlignedPositions.Bottom
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(20, Single)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(290.0, Single)
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(serie)

    End Sub

#End Region

    ''' <summary>
    ''' Supplies the rows for the report body. The query result is merged into a new DataTable named
    ''' "Table", and DataMember is set to that same name.
    ''' </summary>
    Private Sub ReporteConsolidadoGralRRPorCategoriasAndProcesos_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim servicio As IConsolidadoRiesgoResidual

        servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual), IConsolidadoRiesgoResidual)


        Dim listaOriginal As DsRiesgoAmenazaEstudio


        Dim processingReport As Telerik.Reporting.Processing.Report
        ' Binds the processing report instance passed as sender rather than the report definition,
        ' so the data applies to the render that raised the event.
        processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataTable As DataTable = New DataTable("Table")


        If (IdTipoMacroproceso <> 0) Then
            Dim listaOriginal2 As DsRiesgoAmenazaEstudio
            listaOriginal2 = New DsRiesgoAmenazaEstudio
            listaOriginal2.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(listaOriginal2.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())
            listaOriginal2.TblRiesgoAmenazaEstudio.Item(0).idEmpresa = IdEmpresa
            listaOriginal2.TblRiesgoAmenazaEstudio.Item(0).idTipoMacroproceso = IdTipoMacroproceso
            listaOriginal2.TblRiesgoAmenazaEstudio.Item(0).idCategoriaRiesgo = IdCategoriaRiesgo
            listaOriginal = servicio.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProceso(listaOriginal2)
        Else
            listaOriginal = servicio.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProceso(IdEmpresa, IdCategoriaRiesgo)
        End If


        ' Merging into the empty table copies both the columns and the rows of the query result,
        ' so report fields can refer to the result's column names.
        dataTable.Merge(listaOriginal.TblRiesgoAmenazaEstudio)


        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTable

    End Sub

#Region "Funciones de lectura para el reporte"

    ''' <summary>
    ''' Builds the license footer from a fixed prefix, the localized word for license and the
    ''' company name. The name is read from the first row of the first table returned by the
    ''' data-access object, so that dataset must contain at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioBase As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresaDao As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim ds As DataSet = empresaDao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

#End Region


End Class
