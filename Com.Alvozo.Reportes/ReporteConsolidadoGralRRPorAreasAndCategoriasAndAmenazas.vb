' Builds a Telerik report of consolidated residual risk grouped by area, risk category and threat,
' together with a chart of existing-protection and residual-risk percentages. Callers set
' IdEmpresa, IdArea, IdCategoriaRiesgo and IdTipoMacroproceso before the report is processed, and
' two of those setters also copy their value into report parameters. The report's NeedDataSource
' handler and the chart's handler both read these properties and call the same consolidated-risk
' service. Each uses the per-macroprocess-type query when IdTipoMacroproceso is nonzero and the
' general query when it is zero. Shared functions supply localized captions, the company name, the
' title and the license text.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()

        ' Leaving DataSource empty makes Telerik raise NeedDataSource during processing, so the
        ' handler below supplies the rows from whatever property values are set at that moment.
        DataSource = Nothing
    End Sub

#Region "Atributos"

    Private _idEmpresa As Integer
    ''' <summary>
    ''' Besides storing the id, the setter pushes it into the IdEmpresa report parameter, which
    ''' keeps the parameter and the value used by the data queries in step.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Private _idArea As Integer
    ''' <summary>
    ''' Unlike IdEmpresa, the area id is not copied to a report parameter; it only filters the two
    ''' data queries.
    ''' </summary>
    Public Property IdArea() As Integer
        Get
            Return Me._idArea
        End Get
        Set(ByVal value As Integer)
            Me._idArea = value
        End Set
    End Property

    Private _idCategoriaRiesgo As Integer
    ''' <summary>
    ''' Like IdArea, this id is only a query filter and is never written to a report parameter.
    ''' </summary>
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return Me._idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            Me._idCategoriaRiesgo = value
        End Set
    End Property

    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Zero selects the general queries and title, and any other value selects the per-type ones;
    ''' the setter also mirrors the value into the IdTipoMacroproceso report parameter.
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return Me._idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            Me.InicializarTipoMacroproceso(value)
            Me._idTipoMacroproceso = value
        End Set
    End Property

#End Region

#Region "Métodos"

    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Looks up the company through the service locator and returns the name from the first row of
    ''' its company table. No return type is declared, so the result is an Object, and an empty
    ''' table makes the index access throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim cfg As IConfiguracionEmpresa
        cfg = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim datosEmpresa As DsEmpresa

        datosEmpresa = cfg.CargarEmpresa(IdEmpresa)

        Return datosEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These shared functions only return captions from the Idioma resources, which resolve against
    ''' the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenazas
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
    ''' The parameter has no declared type. A nonzero id loads that macroprocess type, takes
    ''' NOMBRETIPO from its first row and substitutes it into the per-type title format. Zero
    ''' returns the fixed general title without any lookup.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualAreasCategoriasAmenazas(idTipoMacroproceso) As String
        If (idTipoMacroproceso <> 0) Then
            Dim cfg As IConfiguracionEmpresa
            cfg = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

            Dim tipoMacro As String
            Dim dsTipoMacro As DsTipoMacroproceso
            dsTipoMacro = cfg.CargarTipoMacroproceso(idTipoMacroproceso)

            tipoMacro = dsTipoMacro.TblTipoMacroproceso(0).NOMBRETIPO

            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualAreasCategoriaAmenaza, tipoMacro)
        End If

        Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualAreasCategoriasAmenazas
    End Function

#End Region

#Region "Eventos"

    Private Sub ReporteConsolidadoGralRRPorAreasAndCategoriasAndAmenazas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consConsolidadoRR As IConsolidadoRiesgoResidual
        consConsolidadoRR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        ' The sender is the processing instance of the report, and the rows must be assigned to it
        ' rather than to this definition object.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim dataTableReporte As New Data.DataTable("Table")

        Dim dsConsolidado As DsRiesgoAmenazaEstudio

        If (Me.IdTipoMacroproceso <> 0) Then
            ' The per-type query takes its four filters as one row of a parameter dataset, so
            ' exactly one new row is added and filled before the call.
            Dim dsParam As New DsRiesgoAmenazaEstudio
            dsParam.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsParam.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())
            dsParam.TblRiesgoAmenazaEstudio(0).idEmpresa = Me.IdEmpresa
            dsParam.TblRiesgoAmenazaEstudio(0).idArea = Me.IdArea
            dsParam.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = Me.IdTipoMacroproceso
            dsParam.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = Me.IdCategoriaRiesgo

            dsConsolidado = consConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(dsParam)
        Else
            ' The general query receives the three ids directly and has no macroprocess-type
            ' argument.
            dsConsolidado = consConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(Me.IdEmpresa, Me.IdArea, Me.IdCategoriaRiesgo)
        End If

        ' Merge copies the result table's columns and rows into the empty table named Table, which
        ' is the name DataMember refers to below.
        dataTableReporte.Merge(dsConsolidado.TblRiesgoAmenazaEstudio)

        ' Set the actual data source object (in this case, 'table') and table name 
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTableReporte
    End Sub

#End Region


#Region "Grafica"

    ''' <summary>
    ''' Queries the same data again, independently of the report handler, and builds two series
    ''' whose items line up by row order with the X-axis labels added in the first loop.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)

        Chart1.Legend.Visible = False

        ' declare the series for the chart
        Dim series As New Telerik.Reporting.Charting.ChartSeries

        ' Clearing the series and the axis items first keeps a repeated NeedDataSource call from
        ' stacking old items or labels on top of the new ones.
        Chart1.Series.Clear()

        ' Limpiamos la colección de categorías
        Chart1.PlotArea.XAxis.Clear()

        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        series.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        'Leemos los datos de la BD
        Dim consConsolidadoRR As IConsolidadoRiesgoResidual
        consConsolidadoRR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim dsConsolidado As DsRiesgoAmenazaEstudio

        If (Me.IdTipoMacroproceso <> 0) Then
            Dim dsParam As New DsRiesgoAmenazaEstudio
            dsParam.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsParam.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow())
            dsParam.TblRiesgoAmenazaEstudio(0).idEmpresa = Me.IdEmpresa
            dsParam.TblRiesgoAmenazaEstudio(0).idArea = Me.IdArea
            dsParam.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = Me.IdTipoMacroproceso
            dsParam.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = Me.IdCategoriaRiesgo

            dsConsolidado = consConsolidadoRR.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorAreaAndCategoriaAndAmenaza(dsParam)
        Else
            dsConsolidado = consConsolidadoRR.ConsultarConsolidadoRiesgoResidualGeneralPorAreaAndCategoriaAndAmenaza(Me.IdEmpresa, Me.IdArea, Me.IdCategoriaRiesgo)
        End If

        ' i is meant to index the item just added, so each fill colour lands on that row's item.
        Dim i As Integer = 0
        Dim rowAmenaza As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow

        For Each rowAmenaza In dsConsolidado.TblRiesgoAmenazaEstudio
            ' PE colouring by percentage: below 40 is red, from 40 up to below 80 is yellow, and
            ' from 80 up to 100 is green. For example, 55 fails the first test and passes 39 < 55
            ' < 80, so it is filled yellow.
            series.AddItem(rowAmenaza.porcentajePE)

            'Asignando color	
            If rowAmenaza.porcentajePE < 40 Then
                series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed

                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

                i = i + 1
            ElseIf 39 < rowAmenaza.porcentajePE And rowAmenaza.porcentajePE < 80 Then
                series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold

                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

                i = i + 1
            ElseIf 79 < rowAmenaza.porcentajePE And rowAmenaza.porcentajePE < 100.01 Then
                series(i).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                series(i).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green

                series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

                i = i + 1
            End If

            Dim itemAmenazaNombreCorto As String
            itemAmenazaNombreCorto = ""
            Dim nombreAmenazaCorto As String
            Dim palabrasAmenaza() As String
            Dim amenazaText As String
            Dim m As Integer

            amenazaText = rowAmenaza.descripcionAmenaza

            ' Builds a short axis label from the threat description. Only the first four
            ' space-separated tokens are considered, and each one longer than four characters is
            ' cut to its first four and appended after a space. For example, "Falla de suministro
            ' eléctrico" gives " Fall sumi eléc". Shorter words such as "de" are dropped, and
            ' empty tokens from doubled spaces still use up a position.
            palabrasAmenaza = Split(amenazaText, " ")
            For m = 0 To palabrasAmenaza.Length() - 1
                If palabrasAmenaza(m) <> "" Then
                    If m < 4 Then
                        If palabrasAmenaza(m).Count() > 4 Then
                            nombreAmenazaCorto = palabrasAmenaza(m).Remove(4)
                            itemAmenazaNombreCorto = itemAmenazaNombreCorto & " " & nombreAmenazaCorto
                        End If
                    End If
                End If
            Next

            ' One axis item is added per row, in the same order as the series items, so label k
            ' describes item k of each series.
            Chart1.PlotArea.XAxis.AddItem(itemAmenazaNombreCorto)

        Next

        Chart1.Series.Add(series)

        ' Agregando serie RR
        series = New Telerik.Reporting.Charting.ChartSeries

        ' The second series carries the residual-risk percentage with one fixed fill for every
        ' item, instead of the threshold colours used for PE.
        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

        series.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        series.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue


        series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        series.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        series.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)

        For Each rowAmenaza In dsConsolidado.TblRiesgoAmenazaEstudio
            series.AddItem(rowAmenaza.porcentajeRR)
        Next


        ' Auto-scaling and automatic label placement are turned off so the per-row labels added
        ' above are used as given, shifted down by 20 and rotated 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290


        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Drawing.Color.Black

        ' The RR series is added after the PE series and reads the same rows in the same order, so
        ' its items match the same axis labels.
        Chart1.Series.Add(series)
    End Sub

#End Region

    ''' <summary>
    ''' Reads the acquired license through a DaoEmpresa instance and builds the text from a fixed
    ''' brand prefix, the localized Licencia word and the nombreEmpresa column of the first row of
    ''' the first table. An empty result makes the row access throw.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        'Recuperamos la información de la licencia.
        Dim cfg As IConfiguracionEmpresa
        cfg = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim ds As Data.DataSet
        ds = dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
