' Builds a bar-chart report of consolidated residual risk per threat, filtered by company, risk
' category, study and optionally macroprocess type. The IdEmpresa and IdTipoMacroproceso setters
' also copy their value into report parameters, while IdCategoriaRiesgo and IdEstudio are only
' stored. Both NeedDataSource handlers read these four properties when data is requested, so they
' must be set before rendering. Each handler picks the per-type query when IdTipoMacroproceso is
' nonzero and the general query otherwise. The shared functions return localized captions, the
' title, the company name and license text.
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing

Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource means the report has no data bound at design time, so Telerik raises
        ' NeedDataSource and the handler below supplies the rows.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so parameter-based expressions and
            ' the property both see the new id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Private _idCategoriaRiesgo As Integer
    Public Property IdCategoriaRiesgo() As Integer
        Get
            Return _idCategoriaRiesgo
        End Get
        Set(ByVal value As Integer)
            ' Unlike IdEmpresa, no report parameter is kept in sync; the value is used only by the
            ' two data handlers.
            _idCategoriaRiesgo = value
        End Set
    End Property

    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property

    Private _idTipoMacroproceso As Integer
    Public Property IdTipoMacroproceso() As Integer
        Get
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            InicializarTipoMacroproceso(value)
            ' Setting this to 0 switches both data handlers and the title function to the general,
            ' non-per-type variant.
            _idTipoMacroproceso = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        Me.ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Assumes CargarEmpresa returns at least one row; the name is taken from row 0, so a company
    ''' id with no row throws an index error.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim serviceConfiguracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tbEmpresa As DsEmpresa = serviceConfiguracion.CargarEmpresa(IdEmpresa)
        Return tbEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These captions come from the Idioma resources, so their text follows the culture the
    ''' resource lookup resolves to at render time.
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
    ''' The parameter has no declared type. Zero selects the general title; any other value loads
    ''' that macroprocess type and formats the name from its row 0 into the per-type title.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesosAmenazas(ByVal IdTipoMacroproceso) As String
        If IdTipoMacroproceso <> 0 Then
            Dim confMacroproceso As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim NombreTipoMacroproceso As String
            Dim DsTipoMacroproceso As DsTipoMacroproceso = confMacroproceso.CargarTipoMacroproceso(IdTipoMacroproceso)
            NombreTipoMacroproceso = DsTipoMacroproceso.TblTipoMacroproceso(0).NOMBRETIPO
            Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoPorTipoProcesoRiesgoResidualCategoriaProcesoAmenaza, NombreTipoMacroproceso)
        Else
            Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoResidualCategoriasProcesosAmenazas
        End If
    End Function

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = AlignedPositions.Right
        Chart1.Legend.Visible = False

        Dim serieRR As Telerik.Reporting.Charting.ChartSeries
        serieRR = New Telerik.Reporting.Charting.ChartSeries
        ' Series and axis items are cleared so each data request rebuilds the chart instead of
        ' appending to items left from an earlier pass.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        serieRR.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRR.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopRight
        serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieRR.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim confConsolidado As ConsolidadoRiesgo.IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio

        ' The per-type query takes its filters packed into row 0 of a new single-row
        ' DsRiesgoAmenazaEstudio, while the general query takes the three ids directly.
        If IdTipoMacroproceso <> 0 Then
            Dim DataSet As DsRiesgoAmenazaEstudio
            DataSet = New DsRiesgoAmenazaEstudio()
            DataSet.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(DataSet.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            DataSet.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            DataSet.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            DataSet.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = IdCategoriaRiesgo
            DataSet.TblRiesgoAmenazaEstudio(0).idEstudio = IdEstudio
            dsRiesgoAmenazaEstudio = confConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(DataSet)
        Else
            dsRiesgoAmenazaEstudio = confConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(IdEmpresa, IdCategoriaRiesgo, IdEstudio)
        End If

        ' contadorColor is the index of the bar just added and goes up only when one of the three
        ' bands below colors it.
        Dim contadorColor As Integer = 0
        Dim factorColor As String
        For Each rowRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio
            serieRR.AddItem(rowRiesgoAmenazaEstudio.porcentajePE)

            ' Bands are tested in order: below 40 is red, 40 up to under 80 yellow, 80 to 100
            ' green. For example, 39.5 is red (first test wins), 79.5 is yellow and 100 is green.
            ' A value of 100.01 or more matches no band.
            If (rowRiesgoAmenazaEstudio.porcentajePE < 40) Then
                serieRR(contadorColor).Appearance.FillStyle.MainColor = Color.Red
                serieRR(contadorColor).Appearance.FillStyle.SecondColor = Color.DarkRed
                serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contadorColor = contadorColor + 1
            ElseIf 39 < rowRiesgoAmenazaEstudio.porcentajePE And rowRiesgoAmenazaEstudio.porcentajePE < 80 Then
                serieRR(contadorColor).Appearance.FillStyle.MainColor = Color.Yellow
                serieRR(contadorColor).Appearance.FillStyle.SecondColor = Color.Gold
                serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contadorColor = contadorColor + 1
            ElseIf 79 < rowRiesgoAmenazaEstudio.porcentajePE And rowRiesgoAmenazaEstudio.porcentajePE < 100.01 Then
                serieRR(contadorColor).Appearance.FillStyle.MainColor = Color.LightGreen
                serieRR(contadorColor).Appearance.FillStyle.SecondColor = Color.Green
                serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contadorColor = contadorColor + 1
            End If

            ' The axis label abbreviates the threat description: among the first four
            ' space-separated entries, each word longer than four characters is cut to its first
            ' four and appended after a space. For example, "Acceso no autorizado a datos" gives "
            ' Acce auto": "no" and "a" are too short, and "datos" is the fifth entry. Empty
            ' entries from repeated spaces still use up one of the four positions.
            factorColor = ""
            Dim descripcion As String = rowRiesgoAmenazaEstudio.descripcionAmenaza
            Dim letras As String
            Dim palabras() As String
            palabras = Split(descripcion, " ")
            Dim i As Integer
            For i = 0 To palabras.Length - 1
                If palabras(i) <> "" Then
                    If i < 4 Then
                        If Len(palabras(i)) > 4 Then
                            letras = palabras(i).Remove(4)
                            factorColor = factorColor & " " & letras
                        End If
                    End If
                End If
            Next

            ' One axis item is added per row, in the same order as the bars, so each label lines
            ' up with its bar.
            Chart1.PlotArea.XAxis.AddItem(factorColor)
        Next

        Chart1.Series.Add(serieRR)

        ' The second series reuses the variable for the porcentajeRR values. It walks the same
        ' rows in the same order, so each threat gets a colored PE bar and a uniformly filled RR
        ' bar.
        serieRR = New Telerik.Reporting.Charting.ChartSeries
        serieRR.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        serieRR.Appearance.FillStyle.MainColor = Color.Snow
        serieRR.Appearance.FillStyle.SecondColor = Color.AliceBlue
        serieRR.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.TopRight
        serieRR.Appearance.TextAppearance.TextProperties.Color = Color.Black
        serieRR.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        For Each rowRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio
            serieRR.AddItem(rowRiesgoAmenazaEstudio.porcentajeRR)
        Next

        ' With auto-scaling off, the axis shows the items added above instead of generated ones.
        ' The labels are placed manually 20 units down and rotated to 290 degrees so the
        ' abbreviated names fit.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black
        Chart1.Series.Add(serieRR)
    End Sub

    ''' <summary>
    ''' Repeats the chart's query choice with the same properties, so the report body and the chart
    ''' show the same rows.
    ''' </summary>
    Private Sub ReporteConsolidadoGralRRPorCategoriasAndProcesosAndAmenazas_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim confConsolidado As ConsolidadoRiesgo.IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio
        ' The sender is the processing-time report instance, and data is assigned to it so the
        ' rendering pass receives the rows.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataTableResultConsolidadoGlobal As System.Data.DataTable = New System.Data.DataTable("Table")
        If IdTipoMacroproceso <> 0 Then
            Dim DataSet As DsRiesgoAmenazaEstudio
            DataSet = New DsRiesgoAmenazaEstudio()
            DataSet.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(DataSet.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            DataSet.TblRiesgoAmenazaEstudio(0).idEmpresa = IdEmpresa
            DataSet.TblRiesgoAmenazaEstudio(0).idTipoMacroproceso = IdTipoMacroproceso
            DataSet.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo = IdCategoriaRiesgo
            DataSet.TblRiesgoAmenazaEstudio(0).idEstudio = IdEstudio
            dsRiesgoAmenazaEstudio = confConsolidado.ConsultarConsolidadoRiesgoResidualPorTipoProcesoPorCategoriaAndProcesoAndAmenaza(DataSet)
        Else
            dsRiesgoAmenazaEstudio = confConsolidado.ConsultarConsolidadoRiesgoResidualGeneralPorCategoriaAndProcesoAndAmenaza(IdEmpresa, IdCategoriaRiesgo, IdEstudio)
        End If
        ' Merge copies the typed table's columns and rows into the untyped table named "Table",
        ' matching the DataMember set next.
        dataTableResultConsolidadoGlobal.Merge(dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataTableResultConsolidadoGlobal
    End Sub

    ''' <summary>
    ''' Reads license data through the data-access DaoEmpresa. It joins a fixed prefix, the
    ''' localized license word and nombreEmpresa from row 0 of the first table, so an empty result
    ''' throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim serviceConfiguracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet = empresa.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
