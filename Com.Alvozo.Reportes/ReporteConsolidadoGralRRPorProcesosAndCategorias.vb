' Builds a Telerik report of consolidated residual risk, grouped by process and category, with two
' charts and a detail table. IdEmpresa, IdEstudio and IdTipoMacroproceso must be set before
' rendering. The report's NeedDataSource handler and the handlers of Chart1 and Chart2 each run
' the same service query on their own. When IdTipoMacroproceso is nonzero, the query is filtered
' by that macroprocess type; otherwise it uses the general query for the company and study. Shared
' functions return localized captions, the company name and the report title.
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Drawing

Partial Public Class ReporteConsolidadoGralRRPorProcesosAndCategorias
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' Backing fields for the three properties. Only the company and macroprocess-type values are
    ''' also copied into report parameters.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer
    Private _idTipoMacroproceso As Integer
    ''' <summary>
    ''' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at render time, where the
    ''' data is actually loaded.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' The setter writes the report parameter first and then the field, so both always hold the
    ''' same value.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Int32)
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other two, this value is kept only in the field. The NeedDataSource handlers read
    ''' it, but no report parameter does.
    ''' </summary>
    Public Property IdEstudio() As Int32
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Int32)
            Me._idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Zero is a meaningful value here. Every query path and the title function treat zero as "no
    ''' type filter, use the general consolidation".
    ''' </summary>
    Public Property IdTipoMacroproceso() As Int32
        Get
            Return Me._idTipoMacroproceso
        End Get
        Set(ByVal value As Int32)
            InicializarTipoMacroproceso(value)
            Me._idTipoMacroproceso = value
        End Set
    End Property

    ''' <summary>
    ''' Indexes ReportParameters by name. A report definition without a parameter named "IdEmpresa"
    ''' would make the setter fail.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Returns the nombreEmpresa of the first row of tblEmpresa. If the service returns no rows,
    ''' indexing row 0 raises an exception.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        Dim nombreEmpresa As String = ""
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        nombreEmpresa = dsEmp.tblEmpresa(0).nombreEmpresa
        Return nombreEmpresa
    End Function

    ''' <summary>
    ''' This group of shared functions returns fixed localized captions from the resource files, so
    ''' the report's labels follow the resource culture.
    ''' </summary>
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
    ''' The parameter is untyped, so the comparison with zero is late-bound. A nonzero id loads the
    ''' type's NOMBRETIPO from the first row and inserts it into the per-type title template. Zero
    ''' returns the general title.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualProcesosCategorias(ByVal IdTipoMacroproceso) As String
        Dim NombreTipoMacroproceso As String
        If IdTipoMacroproceso <> 0 Then
            Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim DsTipoMacroproceso As DsTipoMacroproceso = servicio.CargarTipoMacroproceso(IdTipoMacroproceso)
            NombreTipoMacroproceso = DsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualProcesoCategoria, NombreTipoMacroproceso)
        End If
        Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualProcesosCategorias
    End Function

    ''' <summary>
    ''' Fills Chart2 with one series holding the TotalAmenazas of each row. The same loop adds one
    ''' abbreviated category label per row to the X axis, so items and labels stay aligned by index.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Chart2.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart2.Legend.Visible = False

        Dim cs As New Telerik.Reporting.Charting.ChartSeries()

        ' Clearing the series and axis items first keeps items from an earlier run of this handler
        ' from piling up on the chart.
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        cs.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)
        cs.Appearance.FillStyle.MainColor = System.Drawing.Color.LightBlue
        cs.Appearance.FillStyle.SecondColor = System.Drawing.Color.Blue
        cs.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        cs.Appearance.TextAppearance.TextProperties.Color = Color.Black
        cs.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim consolidadoRiesgoSrv As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim DsConsulta As DsRiesgoAmenazaEstudio
        ' The per-type query takes its filter as a one-row typed dataset carrying company,
        ' macroprocess type and study. The general query takes only the company and study ids.
        If IdTipoMacroproceso <> 0 Then
            Dim DsParam As New DsRiesgoAmenazaEstudio
            DsParam.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(DsParam.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            DsParam.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            DsParam.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            DsParam.TblRiesgoAmenazaEstudio(0).idEstudio = IdEstudio
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(DsParam)
        Else
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(IdEmpresa, IdEstudio)
        End If

        Dim StrXColumn As String
        For Each fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In DsConsulta.TblRiesgoAmenazaEstudio
            cs.AddItem(fila.TotalAmenazas)
            StrXColumn = ""

            Dim StrCategoriaRiesgo As String

            StrCategoriaRiesgo = fila.descripcionCategoria

            Dim arrWords() As String
            ' Labels are built by splitting the category description on single spaces. Consecutive
            ' spaces produce empty pieces, which are skipped but still count toward the index
            ' limit below.
            arrWords = Split(StrCategoriaRiesgo, " ")
            Dim LongitudWord As String

            ' Only the first four pieces are examined, and only words longer than four characters
            ' are kept, cut to their first four. Example: "Seguridad de la información" yields "
            ' Segu info". Here "de" and "la" are dropped, and the label starts with a space.
            For i As Integer = 0 To arrWords.Length - 1
                If arrWords(i) <> "" Then
                    If i < 4 Then
                        If arrWords(i).Count > 4 Then
                            LongitudWord = arrWords(i).Remove(4)
                            StrXColumn = StrXColumn & " " & LongitudWord
                        End If
                    End If
                End If
            Next

            Chart2.PlotArea.XAxis.AddItem(StrXColumn)
        Next

        ' With AutoScale off, the axis shows the text items added above instead of generated
        ' ticks. The labels are rotated and placed at a fixed offset so long abbreviations fit
        ' under the bars.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(20, Single)
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(290, Single)
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart2.Series.Add(cs)
    End Sub

    ''' <summary>
    ''' Fills Chart1 with two series over the same abbreviated category labels. The first series
    ''' holds porcentajePE, with each item colored by band. The second holds porcentajeRR in a
    ''' single pale fill. Both are built from the same query result in the same row order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim cs As New Telerik.Reporting.Charting.ChartSeries()

        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        cs.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        cs.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        cs.Appearance.TextAppearance.TextProperties.Color = Color.Black
        cs.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim consolidadoRiesgoSrv As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)

        Dim DsConsulta As DsRiesgoAmenazaEstudio
        If IdTipoMacroproceso <> 0 Then
            Dim DsParam As New DsRiesgoAmenazaEstudio
            DsParam.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(DsParam.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            DsParam.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            DsParam.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            DsParam.TblRiesgoAmenazaEstudio(0).idEstudio = IdEstudio
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(DsParam)
        Else
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(IdEmpresa, IdEstudio)
        End If

        Dim StrXColumn As String
        ' Contador is the index of the item just added to cs. It is used to color that item and
        ' moves forward only when one of the three bands matches.
        Dim Contador As Integer = 0
        For Each fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In DsConsulta.TblRiesgoAmenazaEstudio
            cs.AddItem(fila.porcentajePE)

            ' Bands for porcentajePE: below 40 is red, above 39 and below 80 is yellow, and above
            ' 79 up to 100.01 is green. For example, 39.5 falls in red, 55 in yellow and 85 in
            ' green. The text color line sets the whole series, not just the item.
            If fila.porcentajePE < 40 Then
                cs(Contador).Appearance.FillStyle.MainColor = Color.Red
                cs(Contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                cs.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Contador = Contador + 1
            ElseIf fila.porcentajePE > 39 And fila.porcentajePE < 80 Then
                cs(Contador).Appearance.FillStyle.MainColor = Color.Yellow
                cs(Contador).Appearance.FillStyle.SecondColor = Color.Gold
                cs.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Contador = Contador + 1
            ElseIf fila.porcentajePE > 79 And fila.porcentajePE < 100.01 Then
                cs(Contador).Appearance.FillStyle.MainColor = Color.LightGreen
                cs(Contador).Appearance.FillStyle.SecondColor = Color.Green
                cs.Appearance.TextAppearance.TextProperties.Color = Color.Black
                Contador = Contador + 1
            End If

            StrXColumn = ""

            Dim StrCategoriaRiesgo As String
            StrCategoriaRiesgo = fila.descripcionCategoria
            Dim arrWords() As String
            arrWords = Split(StrCategoriaRiesgo, " ")
            Dim LongitudWord As String
            Dim i As Integer
            For i = 0 To arrWords.Length - 1

                If arrWords(i) <> "" Then
                    If i < 4 Then
                        If arrWords(i).Count > 4 Then
                            LongitudWord = arrWords(i).Remove(4)
                            StrXColumn = StrXColumn & " " & LongitudWord
                        End If
                    End If
                End If
            Next
            ' Labels are added only in this first loop. The second series reuses them through
            ' matching item positions.
            Chart1.PlotArea.XAxis.AddItem(StrXColumn)
        Next

        Chart1.Series.Add(cs)

        ' The residual-risk series is added after the protection series, so it comes second in
        ' Chart1's series collection.
        Dim cs2 As New Telerik.Reporting.Charting.ChartSeries
        cs2.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        cs2.Appearance.FillStyle.MainColor = Color.Snow
        cs2.Appearance.FillStyle.SecondColor = Color.AliceBlue
        cs2.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        cs2.Appearance.TextAppearance.TextProperties.Color = Color.Black
        cs2.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        For Each fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In DsConsulta.TblRiesgoAmenazaEstudio
            cs2.AddItem(fila.porcentajeRR)
        Next

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = CType(20, Single)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = CType(290, Single)
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(cs2)
    End Sub

    ''' <summary>
    ''' Binds the detail data on the processing instance passed as sender, not on the report
    ''' definition. This keeps each render's data separate from the definition object.
    ''' </summary>
    Private Sub ReporteConsolidadoGralRRPorProcesosAndCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consolidadoRiesgoSrv As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim DsConsulta As DsRiesgoAmenazaEstudio
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dtColumnas As New DataTable("Table")
        If IdTipoMacroproceso <> 0 Then
            Dim DsParam As New DsRiesgoAmenazaEstudio
            DsParam.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(DsParam.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            DsParam.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            DsParam.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            DsParam.TblRiesgoAmenazaEstudio(0).idEstudio = IdEstudio
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorProcesoAndCategoria(DsParam)
        Else
            DsConsulta = consolidadoRiesgoSrv.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(IdEmpresa, IdEstudio)
        End If

        ' Merge copies the schema and rows of TblRiesgoAmenazaEstudio into a fresh table named
        ' "Table". That name is what DataMember selects below.
        dtColumnas.Merge(DsConsulta.TblRiesgoAmenazaEstudio)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtColumnas
    End Sub


    ''' <summary>
    ''' Builds the license footer from the nombreEmpresa column of the first row of the first table
    ''' returned by DaoEmpresa.LicenciaAdquirida. An empty result would fail when indexing row 0.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim dataLicencia As System.Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dataLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
