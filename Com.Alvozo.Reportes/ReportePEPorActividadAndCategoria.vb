' Builds a Telerik report that charts, for one critical activity within one BCP monitoring, each
' category's existing-protection and residual-risk percentages. The three Id properties store
' their value and also copy it into the report parameter of the same name. The monitoring and
' activity ids are read by both NeedDataSource handlers. Each handler calls
' ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual separately: one fills the
' report body and the other builds the chart's two bar series. The shared functions hand localized
' captions, company name and license text to the report.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.BCP

Partial Public Class ReportePEPorActividadAndCategoria
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Backing fields for the Id properties; they are kept alongside the matching ReportParameters
    ''' values, which the setters write first.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idMonitoreoBcp As Integer
    Private _idActividadCritica As Integer

    ''' <summary>
    ''' The constructor leaves DataSource as Nothing so Telerik raises the report's NeedDataSource
    ''' event at processing time, where the data is actually loaded.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DataSource = Nothing
    End Sub

#Region "Propiedades"
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field. If the parameter lookup throws,
            ' the field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Public Property IdActividadCritica() As Integer
        Get
            Return _idActividadCritica
        End Get
        Set(ByVal value As Integer)
            InicializarActividad(value)
            _idActividadCritica = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Each Inicializar method writes to a report parameter by name, so the names used here must
    ''' exist in the report's designed parameters.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    Protected Sub InicializarActividad(ByVal IdActividadCritica As Integer)
        Me.ReportParameters("IdActividadCritica").Value = IdActividadCritica
    End Sub
    ''' <summary>
    ''' Has no declared return type, so it returns Object. It reads nombreEmpresa from the first row
    ''' of the loaded company table, which must hold at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim empresa As DsEmpresa
        Dim empresaService As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        empresa = empresaService.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' These shared functions only return localized resource strings, so captions follow the
    ''' current resource culture. PorcentajePE and CumplPE return resources whose names differ from
    ''' the function names.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Public Shared Function NivelRiesgo() As String
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    Public Shared Function PorcentajePE() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    Public Shared Function PorcentajeRR() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Public Shared Function ReportePEyRRPorActividadAndCategoria() As String
        Return My.Resources.Idioma.ReportePEyRRPorActividadAndCategoria
    End Function

    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimientoReq
    End Function

    ''' <summary>
    ''' Rebuilds the chart from scratch on each data request. It adds one protection bar series, a
    ''' matching residual-risk bar series and one abbreviated X-axis label per row of the same query
    ''' result, all in row order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Dim serieProteccionExistente As Telerik.Reporting.Charting.ChartSeries
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart1.Legend.Visible = False
        serieProteccionExistente = New Telerik.Reporting.Charting.ChartSeries()
        ' Clearing the series and axis items keeps repeated data requests from stacking duplicate
        ' bars and labels.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()
        serieProteccionExistente.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar

        serieProteccionExistente.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieProteccionExistente.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' contador is the index of the item just added to the protection series, and each color
        ' branch uses it. contador2 walks the words of a category name.
        Dim contador As Integer
        Dim contador2 As Integer
        Dim CaracteresQuitar As String
        Dim fragmento As String
        Dim monitoreoService As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim tabla As DsActividadMonitoreo

        'Porcentaje de Proteción
        contador = 0
        tabla = monitoreoService.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)
        Dim registro As DsActividadMonitoreo.TblActividadMonitoreoRow

        For Each registro In tabla.TblActividadMonitoreo
            serieProteccionExistente.AddItem(Convert.ToDouble(registro.porcentajePE))

            ' Bars are colored by threshold: below 40 red, 40 up to below 80 yellow, 80 up to
            ' below 100.01 green. The second test only runs for values of 40 or more, because
            ' lower values take the first branch. For example, 39.5 is red and 79.5 is yellow.
            If Convert.ToDouble(registro.porcentajePE) < 40 Then
                serieProteccionExistente.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.Red
                serieProteccionExistente.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.DarkRed
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                contador = contador + 1
            ElseIf 39 < Convert.ToDouble(registro.porcentajePE) And Convert.ToDouble(registro.porcentajePE) < 80 Then
                serieProteccionExistente.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.Yellow
                serieProteccionExistente.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.Gold
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
                contador = contador + 1
            ElseIf 79 < Convert.ToDouble(registro.porcentajePE) And Convert.ToDouble(registro.porcentajePE) < 100.01 Then
                serieProteccionExistente.Item(contador).Appearance.FillStyle.MainColor = System.Drawing.Color.LightGreen
                serieProteccionExistente.Item(contador).Appearance.FillStyle.SecondColor = System.Drawing.Color.Green
                serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black

                contador = contador + 1
            End If
            ' Builds the axis label from the category description. Only the first four
            ' space-separated tokens are examined, and only tokens longer than four characters are
            ' kept, each cut to its first four characters and preceded by a space. For example,
            ' "Gestion de Recursos Humanos" becomes " Gest Recu Huma", because "de" is dropped.
            CaracteresQuitar = ""
            Dim nombreCategoria As String = registro.descripcionCategoria
            ' Consecutive spaces yield empty tokens, which are skipped but still count toward the
            ' four-token limit.
            Dim nombreCategoriaArray As String() = Split(nombreCategoria, " ")

            For contador2 = 0 To nombreCategoriaArray.Length - 1
                If nombreCategoriaArray(contador2) <> "" Then
                    If contador2 < 4 Then
                        If nombreCategoriaArray(contador2).Count > 4 Then
                            fragmento = nombreCategoriaArray(contador2).Remove(4)
                            CaracteresQuitar = CaracteresQuitar & " " & fragmento
                        End If

                    End If
                End If
            Next
            Chart1.PlotArea.XAxis.AddItem(CaracteresQuitar)
        Next
        ' The protection series is added before the residual-risk one, so it is the first series
        ' in the chart.
        Chart1.Series.Add(serieProteccionExistente)

        'Porcentaje de Riesgo Actual
        serieProteccionExistente = New Telerik.Reporting.Charting.ChartSeries()
        serieProteccionExistente.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' The residual-risk series uses one fixed pale fill for every bar instead of per-value
        ' colors.
        serieProteccionExistente.Appearance.FillStyle.MainColor = System.Drawing.Color.Snow
        serieProteccionExistente.Appearance.FillStyle.SecondColor = System.Drawing.Color.AliceBlue
        serieProteccionExistente.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        serieProteccionExistente.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        serieProteccionExistente.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto
        Dim registro2 As DsActividadMonitoreo.TblActividadMonitoreoRow

        ' Iterates the same table as the first series, so each residual-risk value lines up with
        ' the protection value and axis label of the same row.
        For Each registro2 In tabla.TblActividadMonitoreo

            serieProteccionExistente.AddItem(Convert.ToDouble(registro2.porcentajeRR))

        Next
        ' With AutoScale off, the axis shows the label items added above instead of generated
        ' numeric ticks.
        Chart1.PlotArea.XAxis.AutoScale = False

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        ' Labels are placed manually, offset 20 on Y and rotated to 290 degrees, so the multi-word
        ' abbreviations slant under the bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.Visible
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = System.Drawing.Color.Black
        Chart1.Series.Add(serieProteccionExistente)
    End Sub

    ''' <summary>
    ''' Loads the report body's data from the processing report passed as sender, not from the
    ''' definition object. The typed table is merged into a fresh DataTable named "Table", and
    ''' DataMember is set to that same name so the report binds to it.
    ''' </summary>
    Private Sub ReportePEPorActividadAndCategoria_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim monitoreoService As IMonitoreoBcp = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp), IMonitoreoBcp)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim table = New DataTable("Table")
        Dim tablaOrigen As DsActividadMonitoreo
        tablaOrigen = monitoreoService.ConsultarProteccionExistenteDeCategoriasPorActividadEnMonitoreoActual(IdActividadCritica, IdMonitoreoBcp)
        table.Merge(tablaOrigen.TblActividadMonitoreo)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    ''' <summary>
    ''' Reads the license data through the data-access object directly. It joins a fixed product
    ''' prefix, the localized license word and nombreEmpresa from the first row of the first
    ''' returned table, so at least one row is required.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim empresaService As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dtsEmpresas As Data.DataSet
        dtsEmpresas = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dtsEmpresas.Tables(0).Rows(0)("nombreEmpresa")
    End Function


End Class
