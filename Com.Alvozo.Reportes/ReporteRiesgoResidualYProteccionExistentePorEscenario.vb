' Builds a Telerik report that shows, for each scenario, the average existing protection and the
' average residual risk of one study, company and monitoring. The caller sets IdEstudio, IdEmpresa
' and IdMonitoreo first, because both NeedDataSource handlers read those backing fields when the
' report is processed. The report handler copies the per-scenario averages into its data table and
' loads the company logo. The chart handler runs the same query again and draws two bar series,
' one colored per row and one with a single fill. The shared functions return localized labels, or
' names and license text looked up by id.
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos


Partial Public Class ReporteRiesgoResidualYProteccionExistentePorEscenario
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()

        'This call is required by the Telerik Reporting Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Backing field read by both data handlers. The setter writes the report parameter of the same
    ''' name before storing the value, so the parameter and the field end up equal.
    ''' </summary>
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Overloads Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Company id: it is sent to the query, the logo lookup and the report parameter IdEmpresa.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Overloads Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Monitoring id, passed as the third argument of CumplimientoXEscenarioPromedio in both
    ''' handlers.
    ''' </summary>
    Private _idMonitoreo As Integer
    Public Property IdMonitoreo() As Integer
        Get
            Return _idMonitoreo
        End Get
        Set(ByVal value As Integer)
            InicializarMonitoreo(value)
            _idMonitoreo = value
        End Set
    End Property

    Protected Overloads Sub InicializarMonitoreo(ByVal IdMonitoreo As Integer)
        ReportParameters("IdMonitoreo").Value = IdMonitoreo
    End Sub

    ''' <summary>
    ''' Takes the company name from row 0 of tblEmpresa without checking the row count, so the id
    ''' must match an existing company.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As String
        Dim ce As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dt As DsEmpresa = ce.CargarEmpresa(IdEmpresa)
        Return dt.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each label helper returns a string from the Idioma resources, so the text follows the
    ''' culture that resource lookup uses.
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

    ''' <summary>
    ''' Takes the study name from row 0 of TblEstudio, so the id must match an existing study.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As String
        Dim se As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim de As DsEstudio = se.CargarEstudio(IdEstudio)
        Return de.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteRiesgoResidualYProteccionExistentePorEscenario() As String
        Return My.Resources.Idioma.ReporteRiesgoResidualYProteccionExistentePorEscenario
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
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
    ''' Returns the PorcCumplimiento resource, not a resource named CumplPE.
    ''' </summary>
    Public Shared Function CumplPE() As String
        Return My.Resources.Idioma.PorcCumplimiento
    End Function

    Public Shared Function Escenarios() As String
        Return My.Resources.Idioma.Escenarios
    End Function

    ''' <summary>
    ''' The sender is the processing instance of the report, so the data source is set on the
    ''' instance being rendered. Merge copies the schema and the rows of TblEstudioAmenaza into a
    ''' new table named "Table", and DataMember must use that same name.
    ''' </summary>
    Private Sub ReporteRiesgoResidualYProteccionExistentePorEscenario_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As New DaoEvaluacionCumplimiento
        Dim dsAmenazas As DsEstudioAmenaza = dao.CumplimientoXEscenarioPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        With CType(sender, Telerik.Reporting.Processing.Report)
            Dim tabla As New DataTable("Table")
            tabla.Merge(dsAmenazas.TblEstudioAmenaza)
            .DataMember = "Table"
            .DataSource = tabla
        End With

        ' Looks up the company again, separately from the query, to set the logo from its first
        ' row.
        Dim ce As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dt As DsEmpresa = ce.CargarEmpresa(IdEmpresa)
        picLogo.Value = dt.tblEmpresa(0).logo
    End Sub

    ''' <summary>
    ''' Runs its own query with the same arguments as the report handler, so its rows match the
    ''' report table. It clears the existing series and axis items first, so processing the chart
    ''' again does not add duplicates.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.Legend.Visible = False

        Dim series As New Telerik.Reporting.Charting.ChartSeries()
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()


        series.Name = My.Resources.Idioma.ProteccionExistente
        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)
        series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        Dim dao As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoEvaluacionCumplimiento
        Dim i As Integer
        Dim dataset As DataSet = dao.CumplimientoXEscenarioPromedio(IdEmpresa, IdEstudio, IdMonitoreo, 0)
        ' Each row adds one protection bar, and promedioPE serves as both its value and its label.
        For Each dr As DataRow In dataset.Tables(0).Rows

            series.AddItem(dr("promedioPE"), dr("promedioPE"))

            ' i goes up only when promedioColorPE is one of the four names listed. If every row
            ' matches, i is the index of the bar just added; for example, on the third row the bar
            ' at index 2 gets colored and i becomes 3.
            Select Case dr("promedioColorPE")
                Case "amarillo"
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = Color.Yellow
                    series(i).Appearance.FillStyle.SecondColor = Color.Gold

                    i += 1
                Case "naranja"
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = Color.Orange
                    series(i).Appearance.FillStyle.SecondColor = Color.OrangeRed

                    i += 1
                Case "verde"
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = Color.LightGreen
                    series(i).Appearance.FillStyle.SecondColor = Color.Green

                    i += 1
                Case "rojo"
                    series.Appearance.TextAppearance.TextProperties.Color = Color.Black
                    series(i).Appearance.FillStyle.MainColor = Color.Red
                    series(i).Appearance.FillStyle.SecondColor = Color.DarkRed

                    i += 1
            End Select

            ' One x-axis label per row, the idEscenario value, added in the same order as the
            ' bars, so label k sits under bar k.
            Chart1.PlotArea.XAxis.AddItem(dr("idEscenario"))
        Next

        ' Places the axis labels at a fixed offset of Y = 5 instead of an automatic position.
        ' Turning AutoScale off makes the axis keep the items added in the loop.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5.0F
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.[True]
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The protection series is added first, so it comes before the residual-risk series in the
        ' chart's series collection.
        Chart1.Series.Add(series)

        ' Reuses the variable for a second series. It has one fill for every bar and no color set
        ' per row.
        series = New Telerik.Reporting.Charting.ChartSeries()
        series.Name = My.Resources.Idioma.RiesgoResidual
        series.Type = CType(2, Telerik.Reporting.Charting.ChartSeriesType)

        series.Appearance.FillStyle.MainColor = Color.Snow
        series.Appearance.FillStyle.SecondColor = Color.AliceBlue
        series.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        series.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Auto

        ' Goes through the same rows in the same order, so residual-risk item k matches protection
        ' item k and x-axis label k.
        For Each dr As DataRow In dataset.Tables(0).Rows
            series.AddItem(dr("promedioRR"), dr("promedioRR"))
        Next

        Chart1.Series.Add(series)

    End Sub

    ''' <summary>
    ''' Builds the license line from a fixed product prefix, the localized Licencia word, and
    ''' nombreEmpresa in the first row that LicenciaAdquirida returns for the company. It reads row
    ''' 0 with no count check, so the company must have a license row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim ce As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dt As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dt.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
